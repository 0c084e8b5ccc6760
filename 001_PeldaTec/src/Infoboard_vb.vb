' Builds a start-screen dashboard that runs as a borderless child inside the main MDI window. On
' Load it shapes and positions rounded panels, fills the header labels (version, German date, user
' signature, organisation text), then fills two info boxes from MySQL depending on
' MainForm1.Personal and the licence name in MainForm1.Lizname. The left box is RadGridView2. The
' right box is either RadGridView3 or the bar chart RadChartView2, bound to a query result. Each
' grid keeps its own adapter, table, dataset, builder and binding source in fields over one shared
' connection, so the edit-column handlers can rerun a query into the same objects after the
' contact editor closes.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class Infoboard_vb

    ''' <summary>
    ''' Helper whose methods run every query and grid setup on this form.
    ''' </summary>
    Private oDBClasses As New DBClasses
    ''' <summary>
    ''' The one connection handed to every Load_RadDatagridMySql call on this form, for both info
    ''' boxes.
    ''' </summary>
    Private oleConn1 As New Devart.Data.MySql.MySqlConnection
    ''' <summary>
    ''' This field and the ones up to DS_Counttext2 belong to the left box RadGridView2. They are
    ''' passed together to each load of that grid in Load and again in
    ''' RadGridView2_CommandCellClick, so a reload reuses the same objects.
    ''' </summary>
    Private dtSet2 As New DataSet
    Private dtCmd2 As New Devart.Data.MySql.MySqlDataAdapter
    Private dataTable2 As New DataTable
    Private bSource2 As New BindingSource
    Private cbldr2 As New Devart.Data.MySql.MySqlCommandBuilder
    ''' <summary>
    ''' Holds the last query for the left grid. The edit-column handler overwrites it only for
    ''' licences it tests, so any other licence reruns the text kept here.
    ''' </summary>
    Private strSQL2 As String
    Private DS_Counttext2 As String
    ''' <summary>
    ''' The same kind of set for the right box RadGridView3 and, where the chart is bound to
    ''' bSource3, for RadChartView2.
    ''' </summary>
    Private dtSet3 As New DataSet
    Private dtCmd3 As New Devart.Data.MySql.MySqlDataAdapter
    Private dataTable3 As New DataTable
    Private bSource3 As New BindingSource
    Private cbldr3 As New Devart.Data.MySql.MySqlCommandBuilder
    ''' <summary>
    ''' Read in RadGridView2_CommandCellClick to decide whether the chart query is rerun. Load
    ''' declares a local of the same name, so this field is assigned only in
    ''' RadGridView3_CommandCellClick.
    ''' </summary>
    Private strSQL3 As String
    Private DS_Counttext3 As String

    ''' <summary>
    ''' After the designer setup, finds the MDI client area that WinForms adds to an MDI container
    ''' and paints its backdrop; the loop stops at the first match.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is MdiClient Then
                ctl.BackColor = Color.Gainsboro
                Exit For
            End If
        Next
        ctl = Nothing
    End Sub

    ''' <summary>
    ''' Runs once when the form first loads. It does the layout first, then the header labels, then
    ''' one data part: either the Personal branch or at most one licence block of the Else part.
    ''' Each licence block loads the left grid, hides or shows the other grids and binds the chart.
    ''' A licence named in no block leaves both info boxes as they were.
    ''' </summary>
    Private Sub Infoboard_vb_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs first in Load, and only for the RENVEREL licence when the current login has it
        ' enabled.
        If MainForm1.Lizname = "RENVEREL" AndAlso DocumentOutputChoice.IsEnabledForCurrentLogin() Then
            DocumentOutputChoice.EnsureTableAtStartup(Me)
        End If
        Dim _RoundRectShape1 As New RoundRectShape
        Dim _RoundRectShape2 As New RoundRectShape
        Dim _RoundRectShape3 As New RoundRectShape
        Dim _RoundRectShape4 As New RoundRectShape
        ' Working objects for the staff age chart only. The chart keeps a reference to bSource
        ' after Load returns, because it becomes the chart's data source.
        Dim dtSet As New DataSet
        Dim dtCmd As New Devart.Data.MySql.MySqlDataAdapter
        Dim dataTable As New DataTable
        Dim bSource As New BindingSource
        Dim cbldr As New Devart.Data.MySql.MySqlCommandBuilder
        ' The height comes from the height2 app setting as text and is converted implicitly, so
        ' the setting must be numeric.
        Me.Height = System.Configuration.ConfigurationManager.AppSettings("height2")
        Me.Location = New Point(0, 0)
        ' The form starts fully transparent; nothing in this file raises Opacity again.
        Me.Opacity = 0
        Me.Cursor = Cursors.Default
        ' As an MDI child of MainForm1 with no border and placed at 0,0, the form shows as a panel
        ' in the main window's top-left corner.
        Me.MdiParent = MainForm1
        MainForm1.Auswertung(19) = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None

        ' Each RadPanel gets its own RoundRectShape with radius 40. ApplyShapeToControl clips the
        ' control itself to the rounded outline, not only its painting.
        _RoundRectShape1.Radius = 40   'Change this value to get your desired edges
        RadPanel2.RootElement.Shape = _RoundRectShape1
        RadPanel2.RootElement.ApplyShapeToControl = True
        RadPanel2.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel2.PanelElement.PanelFill.BackColor = Color.White
        '
        RadPanel2.Location = New System.Drawing.Point(RadPanel2.Location.X, RadPanel2.Location.Y + (System.Configuration.ConfigurationManager.AppSettings("pos2") / 2))
        _RoundRectShape2.Radius = 40   'Change this value to get your desired edges
        RadPanel3.RootElement.Shape = _RoundRectShape2
        RadPanel3.RootElement.ApplyShapeToControl = True
        RadPanel3.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel3.PanelElement.PanelFill.BackColor = Color.White
        ' Panel 2 keeps its border, while panels 3 to 6 collapse theirs.
        RadPanel3.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        ' pos2 is text, "/" is floating division, and the result is rounded to an integer when
        ' used as the Y coordinate. With pos2 = 30, panels 2 to 4 move down 15 pixels; with pos2 =
        ' 25 the half is 12.5, which rounds to even and gives 12.
        RadPanel3.Location = New System.Drawing.Point(RadPanel3.Location.X, RadPanel3.Location.Y + (System.Configuration.ConfigurationManager.AppSettings("pos2") / 2))
        _RoundRectShape3.Radius = 40   'Change this value to get your desired edges
        RadPanel4.RootElement.Shape = _RoundRectShape3
        RadPanel4.RootElement.ApplyShapeToControl = True
        RadPanel4.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel4.PanelElement.PanelFill.BackColor = Color.White
        RadPanel4.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        RadPanel4.Location = New System.Drawing.Point(RadPanel4.Location.X, RadPanel4.Location.Y + (System.Configuration.ConfigurationManager.AppSettings("pos2") / 2))
        _RoundRectShape4.Radius = 40   'Change this value to get your desired edges
        RadPanel5.RootElement.Shape = _RoundRectShape4
        RadPanel5.RootElement.ApplyShapeToControl = True
        RadPanel5.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel5.PanelElement.PanelFill.BackColor = Color.White
        RadPanel5.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        ' Panels 5 and 6 shift by the whole pos2 value, not half of it.
        RadPanel5.Location = New System.Drawing.Point(RadPanel5.Location.X, RadPanel5.Location.Y + (System.Configuration.ConfigurationManager.AppSettings("pos2")))
        Dim _RoundRectShape5 As New RoundRectShape
        _RoundRectShape5.Radius = 40   'Change this value to get your desired edges
        RadPanel6.RootElement.Shape = _RoundRectShape5
        RadPanel6.RootElement.ApplyShapeToControl = True
        RadPanel6.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel6.PanelElement.PanelFill.BackColor = Color.White
        RadPanel6.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
        RadPanel6.Location = New System.Drawing.Point(RadPanel6.Location.X, RadPanel6.Location.Y + (System.Configuration.ConfigurationManager.AppSettings("pos2")))
        '
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            RadLabel2.Text = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
        Else
            RadLabel2.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()
        End If
        '
        RadLabel4.Text = Date.Now.ToString("dddd", System.Globalization.CultureInfo.CreateSpecificCulture("de-DE"))
        ' Weekday, date and time use the de-DE culture, so month and weekday names are German
        ' whatever the Windows locale. The clock label is a snapshot taken at load time and is not
        ' updated in this file.
        RadLabel5.Text = Date.Now.ToString("dd. MMMM yyyy", System.Globalization.CultureInfo.CreateSpecificCulture("de-DE"))
        RadLabel6.Text = Date.Now.ToString("HH:mm:ss", System.Globalization.CultureInfo.CreateSpecificCulture("de-DE"))
        ' The arguments follow the pattern used throughout this file: table, the column or
        ' expression matched, an already quoted value, and the column read. The login name is
        ' trimmed, upper-cased and escaped, and the stored Benutzername is trimmed and upper-cased
        ' too, so case and padding don't prevent a match.
        RadLabel9.Text = oDBClasses.feldreadMySQL("Benutzerverwaltung", "RTRIM_ORACLE(LTRIM_ORACLE(UPPER(Benutzername)))", "'" & SqlText(Trim(UCase(MainForm1.Loginname))) & "'", "unterschrift")
        DS_Counttext2 = ""
        Dim strID As String
        strID = ""
        ' From here to the end of Load, DS_Counttext3 and strSQL3 name locals of this method, not
        ' the fields; strSQL2 and DS_Counttext2 still name the fields.
        Dim DS_Counttext3 As String
        DS_Counttext3 = ""
        Dim strSQL3 As String
        strSQL2 = ""
        strSQL3 = ""
        '
        RadLabel7.Text = Trim(UCase(oDBClasses.feldreadMySQL("Konfiguration", "Name", "'mailname'", "Alias_Inhalt")))
        If MainForm1.Lizname = "RENVEREL" Then
            RadLabel7.Text = "Nordlicht Datentechnik KG"
        End If
        If MainForm1.Lizname = "TORSATEC" Then
            RadLabel7.Text = "Landesverein Musterfreunde"
        End If
        If MainForm1.Lizname = "FENSADEX" Then
            RadLabel7.Text = "Hilfswerk Musterstadt"
        End If
        If MainForm1.Lizname = "PDL" Then
            RadLabel7.Text = "Pflegeteam Musterdorf AG"
        End If
        If MainForm1.Lizname = "ASH" Then
            RadLabel7.Text = "Residenz am Musterpark"
        End If
        If MainForm1.Lizname = "BDPFAKT" Then
            RadLabel7.Text = "Kunden-/Artikelverwaltung/Fakturierung"
        End If
        If MainForm1.Lizname = "BDPSPENDE" Then
            RadLabel7.Text = "Kunden- und Spendenverwaltung"
        End If
        If MainForm1.Lizname = "PELDATEC" Then
            RadLabel7.Text = "Mitglieder/Beiträge, Spenden/Artikel/Veranstaltungen"
        End If
        ' Only the exact status aktiv changes the storage label; any other value leaves its
        ' previous text.
        If oDBClasses.feldreadMySQL("Konfiguration", "Name", "'Dokumentenmanagement'", "Status") = "aktiv" Then
            RadLabel13.Text = "Datenablage: Datenbank"
        End If
        '
        If MainForm1.Personal Then
            ' 1.Infobox: nächste Geburtstage belegen....
            RadLabel10.Text = "Geburtstage / Jubiläen"
            DS_Counttext2 = ""
            ' MOD(birthMonth − currentMonth + 12, 12) <= 2 picks the current month and the next
            ' two, wrapping over year end. In month 11, a January birthday gives (1 − 11 + 12) mod
            ' 12 = 2 and is shown; an October one gives 11 and is not. Sorting by that value, then
            ' by day, lists this month first. The age adds 1 when the birth month is earlier than
            ' now, i.e. falls next year. The date 1900-01-01 marks an unset date and is excluded.
            strSQL2 = "Select ID,Geburtsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Sonstigedaten.KontaktID) as NAME, Year(CURRENT_DATE())-Year(Geburtsdatum)+(Month(Geburtsdatum) < MONTH(CURRENT_DATE())) AS `Alter` from Sonstigedaten WHERE MOD(Month(Geburtsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Geburtsdatum <> '1900-01-01' order by MOD(Month(Geburtsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Geburtsdatum)"
            '
            oDBClasses.Load_RadDatagridMySql(strSQL2, RadGridView2, dataTable2, dtSet2, oleConn1, dtCmd2, DS_Counttext2, cbldr2, bSource2)
            oDBClasses.TabmgrMySQL(RadGridView2, "Kontaktliste", MainForm1.User)

            ' The edit column takes its cell value from the column named in FieldName.
            ' RadGridView2_CommandCellClick recognises it by the header text "Bearb." and hands
            ' that value to the contact editor, so the header text must stay in step with the
            ' handler.
            Dim _Commandcolumn As New Telerik.WinControls.UI.GridViewCommandColumn

            _Commandcolumn.Name = "CommandColumn2_1"
            _Commandcolumn.UseDefaultText = True
            _Commandcolumn.DefaultText = ""
            ' The image is loaded from the images folder below the application folder.
            ' Image.FromFile throws if the file is missing, which would stop Load at this point.
            _Commandcolumn.Image = System.Drawing.Image.FromFile(Application.StartupPath & "\images\edit.png")
            _Commandcolumn.TextAlignment = ContentAlignment.MiddleCenter
            _Commandcolumn.ImageAlignment = ContentAlignment.MiddleCenter
            _Commandcolumn.FieldName = "id"
            _Commandcolumn.HeaderText = "Bearb."
            _Commandcolumn.Width = 50
            RadGridView2.MasterTemplate.Columns.Add(_Commandcolumn)
            RadGridView2.TableElement.ScrollToRow(0)
            '
            RadGridView2.Refresh()
            ' The query's four columns occupy indexes 0 to 3, and the appended edit column is
            ' index 4. Column 0 is hidden but still supplies the edit column's value.
            RadGridView2.Columns(0).IsVisible = False
            RadGridView2.Columns(1).Width = 80
            RadGridView2.Columns(1).FormatString = "{0:dd.MM.yyyy}"
            RadGridView2.Columns(2).Width = 275
            RadGridView2.Columns(3).Width = 100
            RadGridView2.Columns(3).TextAlignment = ContentAlignment.MiddleRight
            RadGridView2.Columns(4).Width = 80
            RadGridView2.Height = 432
            ' These later assignments replace the widths set just above for columns 0 to 2, so
            ' these are the values in effect.
            RadGridView2.Columns(0).Width = 90
            RadGridView2.Columns(1).Width = 395
            RadGridView2.Columns(2).Width = 150
            RadGridView2.Columns(2).TextAlignment = ContentAlignment.MiddleCenter

            ' 2.Infobox: Jubiläen
            strID = ""
            ' The year difference gives the anniversary count whether or not the day has passed
            ' this year; a month that falls in the next year counts that year's anniversary.
            strSQL3 = "Select ID, Eintrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Sonstigedaten.KontaktID) as Name, Year(CURRENT_DATE())-Year(Eintrittsdatum)+(Month(Eintrittsdatum) < MONTH(CURRENT_DATE())) as Jubiläum from Sonstigedaten  where MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Eintrittsdatum <> '1900-01-01'  order by MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Eintrittsdatum)"
            ' strID takes the place of the count-text argument for this load, and the right grid's
            ' field set is used.
            oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, strID, cbldr3, bSource3)
            oDBClasses.TabmgrMySQL(RadGridView3, "Kontaktliste", MainForm1.User)
            Dim _Commandcolumn3 As New Telerik.WinControls.UI.GridViewCommandColumn
            _Commandcolumn3.Name = "CommandColumn3_1"
            _Commandcolumn3.UseDefaultText = True
            _Commandcolumn3.DefaultText = ""
            _Commandcolumn3.Image = System.Drawing.Image.FromFile(Application.StartupPath & "\images\edit.png")
            _Commandcolumn3.TextAlignment = ContentAlignment.MiddleCenter
            _Commandcolumn3.ImageAlignment = ContentAlignment.MiddleCenter
            _Commandcolumn3.FieldName = "id"
            _Commandcolumn3.HeaderText = "Bearb."
            _Commandcolumn3.Width = 50
            RadGridView3.MasterTemplate.Columns.Add(_Commandcolumn3)
            RadGridView3.TableElement.ScrollToRow(0)
            '
            RadGridView3.Refresh()
            ' Same layout as the left grid: hidden ID, date, name, jubilee count right-aligned,
            ' then the edit column at index 4.
            RadGridView3.Columns(0).IsVisible = False
            RadGridView3.Columns(1).Width = 80
            RadGridView3.Columns(1).FormatString = "{0:dd.MM.yyyy}"
            RadGridView3.Columns(2).Width = 275
            RadGridView3.Columns(3).Width = 100
            RadGridView3.Columns(3).TextAlignment = ContentAlignment.MiddleRight
            RadGridView3.Columns(4).Width = 80
            RadGridView3.Height = 432
            RadGridView3.Visible = True

            ' Infobox rechts (1. und 2. Box)
            RadLabel11.Visible = False
            ' In this branch RadGridView4 serves only as the load target for the chart data and
            ' stays hidden; the chart shows the age buckets.
            RadGridView4.Visible = False
            RadLabel11.Visible = False
            RadChartView2.Visible = True
            ' Each of the six UNION branches returns one row, with a bucket label in Jahr and a
            ' count in Summe. KontaktID/KontaktID is 1 for each row with a non-zero KontaktID, so
            ' SUM counts those rows; a bucket with no rows yields NULL. Age here is the plain year
            ' difference, without the month correction used in the birthday list.
            strSQL3 = "SELECT '20' as Jahr, Sum(KontaktID/KontaktID) as Summe FROM Sonstigedaten where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) <= 20 Union SELECT '21-30' as Jahr, Sum(KontaktID/KontaktID) as Summe FROM Sonstigedaten where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 21 AND 30 Union SELECT '31-40' as Jahr, Sum(KontaktID/KontaktID) as Summe FROM Sonstigedaten where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 31 AND 40 Union SELECT '41-50' as Jahr, Sum(KontaktID/KontaktID) as Summe FROM Sonstigedaten where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 41 AND 50 Union SELECT '51-60' as Jahr, Sum(KontaktID/KontaktID) as Summe FROM Sonstigedaten where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 51 AND 60 Union SELECT 'über 50' as Jahr, Sum(KontaktID/KontaktID) as Summe FROM Sonstigedaten where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) > 60 and Geburtsdatum <> '1900-01-01' "
            DS_Counttext3 = ""
            '
            oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView4, dataTable, dtSet, oleConn1, dtCmd, DS_Counttext3, cbldr, bSource)
            '
            RadChartView2.DataSource = bSource
            RadChartView2.Title = "Altersstruktur der Mitarbeiter"
            ' Expects a categorical axis at index 0 and a linear value axis at index 1 of the
            ' chart's axes; the typed lookups depend on that order.
            Dim LinYAxis1 As Telerik.WinControls.UI.LinearAxis = Me.RadChartView2.Axes.Get(Of LinearAxis)(1)
            LinYAxis1.Title = "Mitarbeiter"
            Dim LinYAxis As Telerik.WinControls.UI.CategoricalAxis = Me.RadChartView2.Axes.Get(Of CategoricalAxis)(0)
            ' Category labels are hidden, and the bucket names are written into the axis title,
            ' spaced by hand to sit under the bars. Adding or removing a bucket means editing both
            ' the query and this text.
            LinYAxis.Title = "unter 20                 21-30                    31-40                   41-50                  51-60                  über 60"
            LinYAxis.ShowLabels = False
            RadChartView2.Series(0).BackColor = Color.DarkBlue
            RadChartView2.Series(0).BorderColor = Color.DarkBlue
            RadChartView2.Refresh()
        Else
            ' Without Personal, each licence group gets its own pair of boxes. The three blocks
            ' test Lizname separately and their licence groups don't overlap, so at most one runs.
            If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "ASH" Or MainForm1.Lizname = "BDPFAKT" Then
                RadLabel10.Text = "Aktuelle Umsätze"
                DS_Counttext2 = ""
                ' Lists invoices from the previous or current month of the current year. The month
                ' test is >= month − 1: in month 5, months 4 and later match; in month 1 it
                ' becomes >= 0 and every January invoice matches. Invoices whose number, cast to
                ' an integer, has 00 at digits 3 and 4 are left out.
                strSQL2 = "Select KontaktID, Datum as `Re.-Datum`, Concat(Substring(ReEmpf,1,30),'... / ',Projekt) as `Name/Projekt`, Rechnungsbetrag as Betrag from Rechnungsliste where Month(Datum) >= MONTH(CURRENT_DATE())-1 and Year(Datum) = Year(CURRENT_DATE()) and Substring(Cast(RENR AS INT),3,2) <> '00' order by Datum DESC"
                ' The text returned by Report5OutputEnvironment.InvoiceListQuery replaces the
                ' query. Every invoice-list query in this file passes through it before loading,
                ' including the reloads in RadGridView2_CommandCellClick.
                strSQL2 = Report5OutputEnvironment.InvoiceListQuery(strSQL2)
                '
                oDBClasses.Load_RadDatagridMySql(strSQL2, RadGridView2, dataTable2, dtSet2, oleConn1, dtCmd2, DS_Counttext2, cbldr2, bSource2)
                oDBClasses.TabmgrMySQL(RadGridView2, "Rechnungsliste", MainForm1.User)
                Dim _Commandcolumn As New Telerik.WinControls.UI.GridViewCommandColumn

                _Commandcolumn.Name = "CommandColumn2_1"
                _Commandcolumn.UseDefaultText = True
                _Commandcolumn.DefaultText = ""
                _Commandcolumn.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
                _Commandcolumn.TextAlignment = ContentAlignment.MiddleCenter
                _Commandcolumn.ImageAlignment = ContentAlignment.MiddleCenter
                ' The edit value here is the invoice row's KontaktID, so the editor receives a
                ' contact, not an invoice.
                _Commandcolumn.FieldName = "KontaktID"
                _Commandcolumn.HeaderText = "Bearb."
                _Commandcolumn.Width = 50
                RadGridView2.MasterTemplate.Columns.Add(_Commandcolumn)
                RadGridView2.TableElement.ScrollToRow(0)
                '
                RadGridView2.Refresh()
                RadGridView2.Columns(0).IsVisible = False
                RadGridView2.Columns(1).Width = 80
                RadGridView2.Columns(1).FormatString = "{0:dd.MM.yyyy}"
                RadGridView2.Columns(2).Width = 275
                RadGridView2.Columns(3).Width = 100
                ' {0:C} formats the amount as currency in the current culture.
                RadGridView2.Columns(3).FormatString = "{0:C}"
                RadGridView2.Columns(3).TextAlignment = ContentAlignment.MiddleRight
                RadGridView2.Columns(4).Width = 80
                RadGridView2.Height = 432

                ' 2.Infobox: Umsätze mtl.
                RadLabel11.Text = "Umsätze mtl."
                ' The right box shows only the chart; RadGridView3 stays hidden and only holds the
                ' monthly sums that feed bSource3.
                RadLabel11.Visible = False
                RadGridView3.Visible = False
                RadChartView2.Visible = True
                RadGridView4.Visible = False
                RadGridView2.Visible = True
                '
                strSQL3 = "SELECT YEAR(Datum) AS Jahr, MONTH(Datum) AS Monat, SUM(Rechnungsbetrag) AS Summe,CONCAT(CONCAT(CAST(EXTRACT(MONTH FROM Datum) AS VARCHAR(10)), '/'), CAST(EXTRACT(YEAR FROM  Datum) AS VARCHAR(10))) AS Periode FROM rechnungsliste WHERE (YEAR(Datum) > 1900) AND Datum >= '" & Year(Now.AddYears(-2)) & "-" & Month(Now.AddMonths(+1)) & "-01' and Substring(Cast(RENR AS INT),3,2) <> '00'  GROUP BY YEAR(Datum), MONTH(Datum) ORDER BY Jahr, Monat"
                strSQL3 = Report5OutputEnvironment.InvoiceListQuery(strSQL3)
                strID = ""
                oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, strID, cbldr3, bSource3)

                '
                RadChartView2.DataSource = bSource3
                RadChartView2.DataSource.Sort = "Jahr, Monat"
                RadChartView2.Title = "Gesamtumsatz mtl. (2 Jahre)"
                Dim LinYAxis As Telerik.WinControls.UI.LinearAxis = Me.RadChartView2.Axes.Get(Of LinearAxis)(1)
                LinYAxis.Title = "Umsatz mtl."
                RadChartView2.Series(0).BackColor = Color.DarkBlue
                RadChartView2.Series(0).BorderColor = Color.DarkBlue
                RadChartView2.Refresh()
            End If

            ' Shows the leavers list; with a regional Bereich, only leavers from that region are
            ' shown.
            If MainForm1.Lizname = "TORSATEC" Or MainForm1.Lizname = "PELDATEC" Then
                ' Infobox links
                RadLabel10.Text = "Austritte"
                DS_Counttext2 = ""
                ' Rebuilding the date from year, month and day and casting it to DATETIME drops
                ' any time part. Leaves in the current year or later are listed, grouped by
                ' Landesverband.
                strSQL2 = "Select KontaktID, Cast(CONCAT(CONCAT(CONCAT(CONCAT(YEAR(Austrittsdatum), '-'),Month(Austrittsdatum)),'-'),Day(Austrittsdatum)) AS DATETIME) AS Austrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Austrittsliste.KontaktID) as Name, Landesverband from Austrittsliste where Year(Austrittsdatum) >= Year(CURRENT_DATE()) and Austrittsdatum <> '1900-01-01' order by Landesverband,Austrittsdatum"
                ' UCase makes the ALLGEMEIN test case-insensitive. Any other Bereich restricts the
                ' rows to contacts whose Landesverband or Arbeitskreis equals it, compared
                ' upper-cased on both sides after SqlText escaping.
                If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                    strSQL2 = "Select KontaktID, Cast(CONCAT(CONCAT(CONCAT(CONCAT(YEAR(Austrittsdatum), '-'),Month(Austrittsdatum)),'-'),Day(Austrittsdatum)) AS DATETIME) AS Austrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Austrittsliste.KontaktID) as Name, Landesverband from Austrittsliste where Year(Austrittsdatum) >= Year(CURRENT_DATE()) and Austrittsdatum <> '1900-01-01' And KontaktID IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "'))) order by Landesverband,Austrittsdatum"
                End If
                oDBClasses.Load_RadDatagridMySql(strSQL2, RadGridView2, dataTable2, dtSet2, oleConn1, dtCmd2, DS_Counttext2, cbldr2, bSource2)
                oDBClasses.TabmgrMySQL(RadGridView2, "Kontaktliste", MainForm1.User)
                Dim _Commandcolumn As New Telerik.WinControls.UI.GridViewCommandColumn
                _Commandcolumn.Name = "CommandColumn2_1"
                _Commandcolumn.UseDefaultText = True
                _Commandcolumn.DefaultText = ""
                _Commandcolumn.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
                _Commandcolumn.TextAlignment = ContentAlignment.MiddleCenter
                _Commandcolumn.ImageAlignment = ContentAlignment.MiddleCenter
                _Commandcolumn.FieldName = "KontaktID"
                _Commandcolumn.HeaderText = "Bearb."
                _Commandcolumn.Width = 50
                RadGridView2.MasterTemplate.Columns.Add(_Commandcolumn)
                RadGridView2.TableElement.ScrollToRow(0)
                '
                RadGridView2.Refresh()
                RadGridView2.Columns(0).IsVisible = False
                RadGridView2.Columns(1).Width = 80
                RadGridView2.Columns(1).FormatString = "{0:dd.MM.yyyy}"
                RadGridView2.Columns(2).Width = 275
                RadGridView2.Columns(3).Width = 100
                RadGridView2.Columns(3).TextAlignment = ContentAlignment.MiddleRight
                RadGridView2.Columns(4).Width = 80
                RadGridView2.Height = 432

                ' 2.Infobox rechts: Altersstruktur der Mitglieder
                RadLabel11.Text = "Altersstruktur der Mitglieder"
                RadLabel11.Visible = False
                RadGridView3.Visible = False
                RadChartView2.Visible = True
                RadGridView4.Visible = False
                RadGridView2.Visible = True
                ' Member age buckets. Beitrag/Beitrag is 1 for each row with a non-zero Beitrag,
                ' so members with a zero or empty contribution are not counted. The variant below
                ' adds the same Bereich restriction as the leavers list.
                strSQL3 = "SELECT '50' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) <= 50 Union SELECT '51-60' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 51 AND 60 Union SELECT '61-70' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 61 AND 70 Union SELECT '71-80' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 71 AND 80 Union SELECT '81-90' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 81 AND 90 Union SELECT 'über 90' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) > 90 and Geburtsdatum <> '1900-01-01' "
                If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                    strSQL3 = "SELECT '50' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) <= 50 Union SELECT '51-60' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 51 AND 60 Union SELECT '61-70' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 61 AND 70 Union SELECT '71-80' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 71 AND 80 Union SELECT '81-90' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) BETWEEN 81 AND 90 Union SELECT 'über 90' as Jahr, Sum(Beitrag/Beitrag) as Summe FROM Mitgliederliste where YEAR(CURRENT_DATE())-YEAR(Geburtsdatum) > 90 and Geburtsdatum <> '1900-01-01' And KontaktID IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "'))) "
                End If
                strID = ""
                oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, strID, cbldr3, bSource3)

                '
                RadChartView2.DataSource = bSource3
                RadChartView2.Title = "Altersstruktur der Mitglieder"
                Dim LinYAxis1 As Telerik.WinControls.UI.LinearAxis = Me.RadChartView2.Axes.Get(Of LinearAxis)(1)
                LinYAxis1.Title = "Mitglieder"
                Dim LinYAxis As Telerik.WinControls.UI.CategoricalAxis = Me.RadChartView2.Axes.Get(Of CategoricalAxis)(0)
                ' As in the staff chart, the bucket names live in the axis title and follow the
                ' branch order of the query.
                LinYAxis.Title = "unter 50                 51-60                    61-70                   71-80                  81-90                  über 90"
                LinYAxis.ShowLabels = False
                RadChartView2.Series(0).BackColor = Color.DarkBlue
                RadChartView2.Series(0).BorderColor = Color.DarkBlue
                RadChartView2.Refresh()
            End If
            '
            If MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "BDPSPENDE" Then
                RadLabel10.Text = "Aktuelle Spenden"
                DS_Counttext2 = ""
                ' Spender shows "Firma / Name" when Firma is non-blank, because Concat_WS joins
                ' the three parts with spaces; otherwise it shows Name alone.
                strSQL2 = "SELECT KontaktNr,Tag_der_Zuwendung as Datum, Case when LTRIM_ORACLE(RTRIM_ORACLE(Firma)) <> '' then LTRIM_ORACLE(Concat_WS(' ',Firma,'/',NAME))  else Name end as Spender, Betrag as Spende,  Spendenbesch_am as `Besch. am` FROM Allespenderabfrage Where Tag_der_Zuwendung >= DAY(DATE_ADD(CURRENT_DATE(),INTERVAL -2 DAY)) and Tag_der_Zuwendung <> '1900-01-01'  order by Tag_der_Zuwendung DESC"
                oDBClasses.Load_RadDatagridMySql(strSQL2, RadGridView2, dataTable2, dtSet2, oleConn1, dtCmd2, DS_Counttext2, cbldr2, bSource2)
                oDBClasses.TabmgrMySQL(RadGridView2, "Spendenaufrufe", MainForm1.User)
                Dim _Commandcolumn As New Telerik.WinControls.UI.GridViewCommandColumn

                _Commandcolumn.Name = "CommandColumn2_1"
                _Commandcolumn.UseDefaultText = True
                _Commandcolumn.DefaultText = ""
                _Commandcolumn.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/images/edit.png")
                _Commandcolumn.TextAlignment = ContentAlignment.MiddleCenter
                _Commandcolumn.ImageAlignment = ContentAlignment.MiddleCenter
                ' KontaktNr is the edit value. This query has five columns, so index 4 is "Besch.
                ' am" and the edit column follows it.
                _Commandcolumn.FieldName = "KontaktNr"
                _Commandcolumn.HeaderText = "Bearb."
                _Commandcolumn.Width = 50
                RadGridView2.MasterTemplate.Columns.Add(_Commandcolumn)
                RadGridView2.TableElement.ScrollToRow(0)
                '
                RadGridView2.Refresh()
                RadGridView2.Columns(0).IsVisible = False
                RadGridView2.Columns(1).Width = 80
                RadGridView2.Columns(1).FormatString = "{0:dd.MM.yyyy}"
                RadGridView2.Columns(2).Width = 275
                RadGridView2.Columns(3).Width = 100
                RadGridView2.Columns(3).TextAlignment = ContentAlignment.MiddleRight
                RadGridView2.Columns(4).Width = 80
                RadGridView2.Height = 432

                ' 2.Infobox: Summe Spenden letzten Monate
                RadLabel11.Text = "Spendenumsätze"
                RadLabel11.Visible = False
                RadGridView3.Visible = False
                RadChartView2.Visible = True
                RadGridView4.Visible = False
                RadGridView2.Visible = True
                ' Uses the same 24-month cutoff as the invoice chart, applied to Tag_der_Zuwendung
                ' in Spenden. Rows with a negative EinrichtungID or the 1900-01-01 placeholder
                ' date are excluded.
                strSQL3 = "SELECT YEAR(Tag_der_Zuwendung) AS Jahr, MONTH(Tag_der_Zuwendung) AS Monat, SUM(Betrag) AS Summe, CONCAT(CONCAT(CAST(EXTRACT(MONTH FROM Tag_der_Zuwendung) AS VARCHAR(10)), '/'), CAST(EXTRACT(YEAR FROM  Tag_der_Zuwendung) AS VARCHAR(10))) AS Periode FROM Spenden WHERE EinrichtungID >=0 and Tag_der_Zuwendung <> '1900-01-01' AND (YEAR(Tag_der_Zuwendung) > 1900) AND (Tag_der_Zuwendung >= '" & Year(Now.AddYears(-2)) & "-" & Month(Now.AddMonths(+1)) & "-01') GROUP BY YEAR(Tag_der_Zuwendung), MONTH(Tag_der_Zuwendung) ORDER BY Jahr, Monat"
                strID = ""
                oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, strID, cbldr3, bSource3)

                RadChartView2.DataSource = bSource3

                ' This branch leaves the chart title and axis titles as they were.
                RadChartView2.DataSource.Sort = "Jahr, Monat"

                RadChartView2.Series(0).BackColor = Color.DarkBlue
                RadChartView2.Series(0).BorderColor = Color.DarkBlue
                RadChartView2.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires for each visible cell on every repaint and only sets 5 pixels of left and right
    ''' padding, so anything added here should stay cheap.
    ''' </summary>
    Private Sub RadGridView2_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView2.CellFormatting
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub


    Private Sub RadGridView3_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles RadGridView3.CellFormatting
        e.CellElement.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
    End Sub

    ''' <summary>
    ''' Handles the left grid's edit column: it opens the contact editor modally with the row's
    ''' value, then reloads the left grid so the edits appear. ShowDialog blocks, so the reload runs
    ''' only after the editor closes.
    ''' </summary>
    Private Sub RadGridView2_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView2.CommandCellClick
        If e.Column.HeaderText = "Bearb." Then
            Me.Cursor = Cursors.WaitCursor
            ' MainForm1.Kontaktbearbeitung carries the selected value to Kontaktsingle, so it must
            ' be set before ShowDialog.
            MainForm1.Kontaktbearbeitung = e.Value.ToString
            Kontaktsingle.ShowDialog()
            '
            If MainForm1.Personal Then
                DS_Counttext2 = ""
                strSQL2 = "Select ID,Geburtsdatum, (Select Concat(Name,', ',Vorname) from kontaktliste Where ID = Sonstigedaten.KontaktID) as Name, Year(CURRENT_DATE())-Year(Geburtsdatum)+(Month(Geburtsdatum) < MONTH(CURRENT_DATE())) AS `Alter` from sonstigedaten where MOD(Month(Geburtsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Geburtsdatum <> '1900-01-01' order by MOD(Month(Geburtsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Geburtsdatum)"
                '
                oDBClasses.Load_RadDatagridMySql(strSQL2, RadGridView2, dataTable2, dtSet2, oleConn1, dtCmd2, DS_Counttext2, cbldr2, bSource2)
                RadGridView2.Refresh()
            Else
                ' The reload query is chosen per licence below. A licence matched by none of these
                ' tests keeps whatever strSQL2 last held, so that query runs again.
                If MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then
                    DS_Counttext2 = ""
                    ' This reload query differs from the one in Load: it lists donations from the
                    ' last month and shows Name, falling back to Firma.
                    strSQL2 = "SELECT KontaktNr,Tag_der_Zuwendung as Datum, Case when LTRIM_ORACLE(RTRIM_ORACLE(Name)) <> '' then Name else Firma end as Spender, Betrag as Spende, Spendenbesch_am AS `Besch. am` FROM allespenderabfrage Where Date(Tag_der_Zuwendung) >= Date(DATE_ADD(NOW(), INTERVAL -1 MONTH)) and Tag_der_Zuwendung <> '1900-01-01' order by Tag_der_Zuwendung DESC"
                End If
                '
                If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                    DS_Counttext2 = ""
                    strSQL2 = "Select KontaktID, Datum AS `Re.-Datum`, Concat(Substring(ReEmpf,1,30),'... / ',Projekt) AS `Name/Projekt`, Rechnungsbetrag as Betrag from Rechnungsliste where Month(Datum) >= MONTH(CURRENT_DATE())-1 and Year(Datum) = Year(CURRENT_DATE()) and Substring(Cast(RENR AS INT),3,2) <> '00' order by Datum DESC"
                    strSQL2 = Report5OutputEnvironment.InvoiceListQuery(strSQL2)
                End If
                If MainForm1.Lizname = "TORSATEC" Then
                    DS_Counttext2 = ""
                    strSQL2 = "Select KontaktID, Austrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Austrittsliste.KontaktID) as Name, Landesverband from Austrittsliste where Year(Austrittsdatum) >= Year(CURRENT_DATE()) and Austrittsdatum <> '1900-01-01' order by Landesverband,Austrittsdatum"
                    If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                        strSQL2 = "Select KontaktID, Austrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Austrittsliste.KontaktID) as Name, Landesverband from Austrittsliste where Year(Austrittsdatum) >= Year(CURRENT_DATE()) and Austrittsdatum <> '1900-01-01' And KontaktID IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "'))) order by Landesverband,Austrittsdatum"
                    End If
                End If
                oDBClasses.Load_RadDatagridMySql(strSQL2, RadGridView2, dataTable2, dtSet2, oleConn1, dtCmd2, DS_Counttext2, cbldr2, bSource2)
                RadGridView2.Refresh()
                ' Only for RENVEREL, and only when the strSQL3 field mentions rechnungsliste
                ' (ignoring case), the monthly sums are passed through InvoiceListQuery again,
                ' reloaded into the right grid's set, rebound to the chart and re-sorted by Jahr,
                ' Monat.
                If MainForm1.Lizname = "RENVEREL" Then
                    If Not String.IsNullOrWhiteSpace(strSQL3) AndAlso strSQL3.IndexOf("rechnungsliste", StringComparison.OrdinalIgnoreCase) >= 0 Then
                        strSQL3 = Report5OutputEnvironment.InvoiceListQuery(strSQL3)
                        oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, DS_Counttext3, cbldr3, bSource3)
                        '
                        RadChartView2.DataSource = bSource3
                        bSource3.Sort = "Jahr, Monat"
                        RadChartView2.Refresh()
                    End If
                End If
            End If
        End If
        ' The cursor is reset on every path, including clicks whose column header isn't Bearb.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Mirrors the left handler for the jubilee list. After the editor closes, the jubilee query is
    ''' rerun into the right grid's field set for the licences tested below. Outside Personal mode,
    ''' nothing is reloaded.
    ''' </summary>
    Private Sub RadGridView3_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView3.CommandCellClick
        '
        If e.Column.HeaderText = "Bearb." Then
            Me.Cursor = Cursors.WaitCursor
            MainForm1.Kontaktbearbeitung = e.Value.ToString
            Kontaktsingle.ShowDialog()
            '
            If MainForm1.Personal = True Then
                If MainForm1.Lizname = "PDL" Then
                    strSQL3 = "Select ID, Eintrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Sonstigedaten.KontaktID) as Name, Year(CURRENT_DATE())-Year(Eintrittsdatum)+(Month(Eintrittsdatum) < MONTH(CURRENT_DATE())) as Jubiläum from Sonstigedaten where MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Eintrittsdatum <> '1900-01-01'  order by MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Eintrittsdatum)"
                    '
                    oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, DS_Counttext3, cbldr3, bSource3)
                    RadGridView3.Refresh()
                End If
                If MainForm1.Lizname = "FENSADEX" Or MainForm1.Lizname = "PELDATEC" Or MainForm1.Lizname = "BDPSPENDE" Then
                    strSQL3 = "Select ID, Eintrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Sonstigedaten.KontaktID) as Name, Year(CURRENT_DATE())-Year(Eintrittsdatum)+(Month(Eintrittsdatum) < MONTH(CURRENT_DATE())) as Jubiläum from Sonstigedaten where MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Eintrittsdatum <> '1900-01-01'  order by MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Eintrittsdatum)"
                    '
                    oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, DS_Counttext3, cbldr3, bSource3)
                    RadGridView3.Refresh()
                End If
                '
                If MainForm1.Lizname = "RENVEREL" Or MainForm1.Lizname = "BDPFAKT" Then
                    strSQL3 = "Select ID,Eintrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Sonstigedaten.KontaktID) as Name, Year(CURRENT_DATE())-Year(Eintrittsdatum)+(Month(Eintrittsdatum) < MONTH(CURRENT_DATE())) as Jubiläum from Sonstigedaten where MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Eintrittsdatum <> '1900-01-01' order by MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Eintrittsdatum)"
                    '
                    oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, DS_Counttext3, cbldr3, bSource3)
                    RadGridView3.Refresh()
                End If
                If MainForm1.Lizname = "TORSATEC" Then
                    strSQL3 = "Select ID,Eintrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Sonstigedaten.KontaktID) as Name, Year(CURRENT_DATE())-Year(Eintrittsdatum)+(Month(Eintrittsdatum) < MONTH(CURRENT_DATE())) as Jubiläum from Sonstigedaten where MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Eintrittsdatum <> '1900-01-01' order by MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Eintrittsdatum)"
                    ' With a Bereich other than ALLGEMEIN, the rows are limited to IDs found among
                    ' the KontaktIDs whose Landesverband or Arbeitskreis equals it.
                    If UCase(MainForm1.Bereich) <> "ALLGEMEIN" Then
                        strSQL3 = "Select ID,Eintrittsdatum, (Select Concat(Name,', ',Vorname) from Kontaktliste Where ID = Sonstigedaten.KontaktID) as Name, Year(CURRENT_DATE())-Year(Eintrittsdatum)+(Month(Eintrittsdatum) < MONTH(CURRENT_DATE())) as Jubiläum from Sonstigedaten where MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12) <= 2 and Eintrittsdatum <> '1900-01-01' And id IN (SELECT KontaktID FROM sonstigedaten WHERE (UPPER(sonstigedaten.Landesverband)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "') OR Upper(sonstigedaten.Arbeitskreis)=UPPER('" & SqlText(Trim(UCase(MainForm1.Bereich))) & "'))) order by MOD(Month(Eintrittsdatum) - MONTH(CURRENT_DATE()) + 12, 12),Day(Eintrittsdatum)"
                    End If
                    '
                    oDBClasses.Load_RadDatagridMySql(strSQL3, RadGridView3, dataTable3, dtSet3, oleConn1, dtCmd3, DS_Counttext3, cbldr3, bSource3)
                    RadGridView3.Refresh()
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ' Maskiert einen Wert für ein SQL-Zeichenkettenliteral
    Private Function SqlText(ByVal value As String) As String
        ' Backslashes are doubled first, then single quotes, so the value can sit inside a quoted
        ' MySQL literal: a\b'c becomes a\\b''c. Callers add the surrounding quotes themselves.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
End Class
