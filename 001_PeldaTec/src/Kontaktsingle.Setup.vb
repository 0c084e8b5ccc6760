' Sets up the Kontaktsingle contact form by declaring the form-wide state that the rest of this
' partial class works with, styling the Telerik panels, picture box and menu in the constructor,
' and clearing shared values on MainForm1 when the form's Initialized event fires. The constructor
' calls InitializeComponent first, because the designer-created controls must exist before their
' colors and shapes can be changed. The Initialized handler empties paths and current numbers on
' MainForm1 and switches its print flags off, so nothing set there before this form opens is still
' in effect.
Imports Telerik.Reporting.OpenXmlRendering.Adapters.Xlsx
Imports Telerik.ReportViewer.WinForms
Imports Telerik.Reporting
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.Docking
Imports Devart.Data.MySql
Imports Spire.Doc
Imports Spire.Doc.Documents
Imports Spire.Doc.Fields
Imports ArcScript_e
Imports Telerik.WinControls
Partial Public Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' VB array bounds are inclusive, so each Datafields array has 101 rows (0 to 100) by 3 columns
    ''' (0 to 2), and each Field_Tablebindings array has 101 rows by 4 columns. The arrays come in
    ''' three numbered pairs with the same shape.
    ''' </summary>
    Dim Datafields(100, 2) As String
    Dim Field_Tablebindings(100, 3) As String
    Dim Datafields2(100, 2) As String
    Dim Field_Tablebindings2(100, 3) As String
    Dim Datafields3(100, 2) As String
    Dim Field_Tablebindings3(100, 3) As String

    Dim standardzahlungsart As Integer
    Dim KontaktType As String
    Dim Fehler As Integer

    Dim Kontaktwert As Integer
    Dim rechnungenfound As Boolean

    Dim adminmode As Boolean
    Dim tsadminmode As Boolean

    Dim Kontaktindex As Integer

    Dim ebene As Double

    Dim rechsum As Double
    Dim rechsumbez As Double

    Dim offenrechsum As Double
    Dim offenrechsumbez As Double
    Dim offenrechsumbez2 As Double

    Dim spendensum As Double
    Dim spendensumbez As Double

    Dim schriftart As String
    Dim schriftgroesse As Single
    Dim schriftfarbe As System.Drawing.Color

    Dim Name2 As String
    Dim PLZ2 As String
    Dim VAName As String
    Dim Region1 As String
    ''' <summary>
    ''' Declared without bounds, so this array is Nothing until code assigns it, and indexing it
    ''' before then throws.
    ''' </summary>
    Dim Aktion1 As String(,)
    Dim ASpende1 As Boolean
    Dim spende1index As Integer
    Dim KontaktNr As String
    Dim spendenquittung As Boolean
    Dim teilnehmerbescheinigung As Boolean

    ''' <summary>
    ''' Each form instance gets its own DBClasses object, created when the form is constructed.
    ''' </summary>
    Dim oDBClasses As New DBClasses


    Dim ToolStripenabled As Boolean


    Dim Beitragdate As DateTime
    Dim suchtext As String
    Dim fontsize As Double

    Dim Details As Boolean

    Dim Auswahltext1 As String
    Dim Auswahl1index As Integer
    Dim KeineMarkierung As Boolean
    Dim defaultschriftfarbe As System.Drawing.Color

    ''' <summary>
    ''' These adapters and binding sources are created empty, with no select command and no data
    ''' source. A command with a connection must be assigned before Fill is called, and the binding
    ''' sources show nothing until they are bound.
    ''' </summary>
    Dim KontaktlisteTableAdapter2 As New MySqlDataAdapter
    Dim KontaktlisteBindingSource2 As New BindingSource
    Dim SpendenTableAdapter2 As New MySqlDataAdapter
    Dim SpendenBindingSource2 As New BindingSource

    Dim Stellung_BerufTableAdapter As New MySqlDataAdapter
    Dim Stellung_BerufBindingSource As New BindingSource
    Dim SchulabschlussTableAdapter As New MySqlDataAdapter
    Dim SchulabschlussBindingSource As New BindingSource
    Dim AusbildungsabschlussTableAdapter As New MySqlDataAdapter
    Dim AusbildungsabschlussBindingSource As New BindingSource
    Dim PersonaldatenTableAdapter1 As New MySqlDataAdapter
    Dim PersonaldatenBindingSource1 As New BindingSource
    Dim VeranstaltungsteilnehmerabfrageTableAdapter2 As New MySqlDataAdapter
    Dim VeranstaltungsteilnehmerabfrageBindingSource2 As New BindingSource

    ''' <summary>
    ''' These grid columns, sort descriptors, summary items and view definitions are only created as
    ''' fields here. Each form instance owns its own set, and none is attached to a grid until code
    ''' adds it.
    ''' </summary>
    Dim GridViewDateTimeColumn1 As New GridViewDateTimeColumn()
    Dim GridViewDateTimeColumn2 As New GridViewDateTimeColumn()
    Dim GridViewDateTimeColumn3 As New GridViewDateTimeColumn()
    Dim GridViewDateTimeColumn4 As New GridViewDateTimeColumn()
    Dim GridViewDateTimeColumn5 As New GridViewDateTimeColumn()
    Dim GridViewDateTimeColumn6 As New GridViewDateTimeColumn()
    Dim GridViewDecimalColumn1 As New GridViewDecimalColumn()
    Dim GridViewDecimalColumn2 As New GridViewDecimalColumn()
    Dim GridViewDecimalColumn3 As New GridViewDecimalColumn()
    Dim GridViewDecimalColumn4 As New GridViewDecimalColumn()
    Dim GridViewDecimalColumn5 As New GridViewDecimalColumn()
    Dim GridViewDecimalColumn7 As New GridViewDecimalColumn()
    Dim GridViewDecimalColumn6 As New GridViewDecimalColumn()

    Dim GridViewTextBoxColumn1 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn2 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn3 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn4 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn5 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn6 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn7 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn8 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn9 As New GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn10 As New GridViewTextBoxColumn()

    Dim GridViewCheckBoxColumn1 As New GridViewCheckBoxColumn()

    Dim SortDescriptor1 As New SortDescriptor()
    Dim SortDescriptor2 As New SortDescriptor()

    Dim GridViewSummaryItem1 As New GridViewSummaryItem()
    Dim GridViewSummaryItem2 As New GridViewSummaryItem()
    Dim GridViewSummaryItem3 As New GridViewSummaryItem()

    Dim TableViewDefinition1 As New TableViewDefinition()
    Dim TableViewDefinition2 As New TableViewDefinition()

#Region "Form"

    ''' <summary>
    ''' InitializeComponent must run first. Every control styled below is created there, and
    ''' touching one earlier would raise a NullReferenceException.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Gives the container panels and grids a uniform silver background, which sets off the
        ' white rounded panels styled below.
        RadPanel1.BackColor = System.Drawing.Color.Silver
        RadPanel2.BackColor = System.Drawing.Color.Silver
        RadPanel3.BackColor = System.Drawing.Color.Silver
        RadGridView1.BackColor = System.Drawing.Color.Silver
        RadGridView3.BackColor = System.Drawing.Color.Silver
        RadGridView4.BackColor = System.Drawing.Color.Silver
        RadGridView17.BackColor = System.Drawing.Color.Silver
        RadGridView18.BackColor = System.Drawing.Color.Silver
        RadGridView19.BackColor = System.Drawing.Color.Silver

        ' A radius of 40 rounds all four corners. ApplyShapeToControl clips the control itself to
        ' the shape, not just its painted background.
        Dim panel4Shape As New RoundRectShape()
        panel4Shape.Radius = 40
        RadPanel4.RootElement.Shape = panel4Shape
        RadPanel4.RootElement.ApplyShapeToControl = True
        ' With a Solid gradient style the fill uses only BackColor, so the panel is plain white.
        ' Collapsing the border removes the rectangular frame that would otherwise show around the
        ' rounded outline.
        RadPanel4.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel4.PanelElement.PanelFill.BackColor = System.Drawing.Color.White
        RadPanel4.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed

        Dim pictureShape As New RoundRectShape()
        ' A radius of 400 is ten times the panels' value, so on a picture box of ordinary size the
        ' rounded corners meet and the image appears as a rounded oval.
        pictureShape.Radius = 400
        RadPictureBox1.RootElement.Shape = pictureShape
        RadPictureBox1.RootElement.ApplyShapeToControl = True

        ' This overload takes the radius plus one flag per corner. With all four set to True it
        ' gives the same result as RadPanel4's setup, written as a single constructor call.
        Dim panel5Shape As New RoundRectShape(40, True, True, True, True)
        RadPanel5.RootElement.Shape = panel5Shape
        RadPanel5.RootElement.ApplyShapeToControl = True
        RadPanel5.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel5.PanelElement.PanelFill.BackColor = System.Drawing.Color.White
        RadPanel5.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed

        Dim panel6Shape As New RoundRectShape(40, True, True, True, True)
        RadPanel6.RootElement.Shape = panel6Shape
        RadPanel6.RootElement.ApplyShapeToControl = True
        RadPanel6.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel6.PanelElement.PanelFill.BackColor = System.Drawing.Color.White
        RadPanel6.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed

        Dim panel7Shape As New RoundRectShape(40, True, True, True, True)
        RadPanel7.RootElement.Shape = panel7Shape
        RadPanel7.RootElement.ApplyShapeToControl = True
        RadPanel7.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel7.PanelElement.PanelFill.BackColor = System.Drawing.Color.White
        RadPanel7.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed

        Dim panel8Shape As New RoundRectShape(40, True, True, True, True)
        RadPanel8.RootElement.Shape = panel8Shape
        RadPanel8.RootElement.ApplyShapeToControl = True
        RadPanel8.PanelElement.PanelFill.GradientStyle = GradientStyles.Solid
        RadPanel8.PanelElement.PanelFill.BackColor = System.Drawing.Color.White
        RadPanel8.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed

        ' Only the two corners flagged True are rounded, with a smaller radius of 20, so the menu
        ' strip keeps square corners on its other side.
        Dim menuShape As New RoundRectShape(20, True, False, True, False)
        RadMenu2.RootElement.Shape = menuShape
        RadMenu2.RootElement.ApplyShapeToControl = True
        ' FromArgb with three arguments takes red, green and blue values and makes the color fully
        ' opaque (alpha 255).
        RadMenu2.MenuElement.MenuFill.BackColor = System.Drawing.Color.FromArgb(64, 141, 125)
        ' The menu items are made white so their text stays readable on the dark green menu fill.
        RadMenuItem1.ForeColor = System.Drawing.Color.White
        RadMenuItem2.ForeColor = System.Drawing.Color.White
        RadMenuItem3.ForeColor = System.Drawing.Color.White
        RadMenuItem6.ForeColor = System.Drawing.Color.White
        RadMenuItem7.ForeColor = System.Drawing.Color.White
        RadMenuItem8.ForeColor = System.Drawing.Color.White
        RadMenuItem9.ForeColor = System.Drawing.Color.White
        RadMenuItem10.ForeColor = System.Drawing.Color.White

    End Sub

    ''' <summary>
    ''' Runs when the RadForm raises Initialized. It clears the values MainForm1 holds for the
    ''' current contact, document, folders and print requests before the form is used.
    ''' </summary>
    Private Sub Kontaktsingle_Initialized(sender As Object, e As EventArgs) Handles MyBase.Initialized

        ' Paths and the current contact, invoice and donation numbers are set to empty strings,
        ' not Nothing, so code that reads them gets a string it can compare or concatenate without
        ' a null check.
        MainForm1.KontaktNr = ""
        MainForm1.docpath = ""
        MainForm1.AktReNr = ""
        MainForm1.AktANr = ""
        MainForm1.anlagenpath = ""
        MainForm1.vorlagenpath = ""
        MainForm1.scanpath = ""
        MainForm1.SpendenNr = ""
        MainForm1.AktID = ""
        ' Every regular and blank print flag starts as False, so no print request is still pending
        ' when the form opens.
        MainForm1.RPrint = False
        MainForm1.LPrint = False
        MainForm1.RPrint_Blanko = False
        MainForm1.LPrint_Blanko = False

        ' The VA_ flags are reset in the same way, each one paired with its _Blanko variant.
        MainForm1.VA_RPrint = False
        MainForm1.VA_RPrint_Blanko = False
        MainForm1.VA_AnPrint = False
        MainForm1.VA_AnPrint_Blanko = False
        MainForm1.VA_TNPrint = False
        MainForm1.VA_TNPrint_Blanko = False

    End Sub

#End Region
End Class
