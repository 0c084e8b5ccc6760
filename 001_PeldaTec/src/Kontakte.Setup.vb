' Builds a form's data-access and grid objects, styles its panels, grids and menu, and clears
' shared state on MainForm1 when the form raises its Initialized event. The data adapters and
' binding sources are created in pairs and left public, so other parts of the partial class or
' program can fill and bind them. The constructor has to call InitializeComponent before any
' styling, because the styled panels, grids and menu items are only created there. The Initialized
' handler then sets nine string fields on MainForm1 to empty and ten print flags to False.
Imports Devart.Data.MySql

Partial Public Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    Dim oDBClasses As New DBClasses

    ''' <summary>
    ''' Each MySqlDataAdapter is paired with the BindingSource declared on the next line. They are
    ''' created here without a select command or connection, so both must be set before any Fill or
    ''' Update call can work.
    ''' </summary>
    Public KontaktlisteTableAdapter1 As New Devart.Data.MySql.MySqlDataAdapter
    Public KontaktlisteBindingSource1 As New BindingSource
    Public SpendenTableAdapter1 As New Devart.Data.MySql.MySqlDataAdapter
    Public SpendenBindingSource1 As New BindingSource
    Public Stellung_BerufTableAdapter As New Devart.Data.MySql.MySqlDataAdapter
    Public Stellung_BerufBindingSource As New BindingSource
    Public SchulabschlussTableAdapter As New Devart.Data.MySql.MySqlDataAdapter
    Public SchulabschlussBindingSource As New BindingSource
    Public AusbildungsabschlussTableAdapter As New Devart.Data.MySql.MySqlDataAdapter
    Public AusbildungsabschlussBindingSource As New BindingSource
    Public PersonaldatenTableAdapter1 As New Devart.Data.MySql.MySqlDataAdapter
    Public PersonaldatenBindingSource1 As New BindingSource
    Public VeranstaltungsteilnehmerabfrageTableAdapter1 As New Devart.Data.MySql.MySqlDataAdapter
    Public VeranstaltungsteilnehmerabfrageBindingSource1 As New BindingSource
    ''' <summary>
    ''' These column, sort, summary and view-definition objects are field initializers, so they
    ''' already exist when the constructor body starts. Nothing in this file adds them to a grid.
    ''' </summary>
    Private GridViewDateTimeColumn1 As New Telerik.WinControls.UI.GridViewDateTimeColumn
    Private GridViewDateTimeColumn2 As New Telerik.WinControls.UI.GridViewDateTimeColumn
    Private GridViewDateTimeColumn3 As New Telerik.WinControls.UI.GridViewDateTimeColumn
    Private GridViewDateTimeColumn4 As New Telerik.WinControls.UI.GridViewDateTimeColumn
    Private GridViewDateTimeColumn5 As New Telerik.WinControls.UI.GridViewDateTimeColumn
    Private GridViewDateTimeColumn6 As New Telerik.WinControls.UI.GridViewDateTimeColumn
    Private GridViewDecimalColumn1 As New Telerik.WinControls.UI.GridViewDecimalColumn
    Private GridViewDecimalColumn2 As New Telerik.WinControls.UI.GridViewDecimalColumn
    Private GridViewDecimalColumn3 As New Telerik.WinControls.UI.GridViewDecimalColumn
    Private GridViewDecimalColumn4 As New Telerik.WinControls.UI.GridViewDecimalColumn
    Private GridViewDecimalColumn5 As New Telerik.WinControls.UI.GridViewDecimalColumn
    Private GridViewDecimalColumn7 As New Telerik.WinControls.UI.GridViewDecimalColumn
    Private GridViewDecimalColumn6 As New Telerik.WinControls.UI.GridViewDecimalColumn
    Private GridViewTextBoxColumn1 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn2 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn3 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn4 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn5 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn6 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn7 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn8 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn9 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewTextBoxColumn10 As New Telerik.WinControls.UI.GridViewTextBoxColumn
    Private GridViewCheckBoxColumn1 As New Telerik.WinControls.UI.GridViewCheckBoxColumn
    Private SortDescriptor1 As New Telerik.WinControls.Data.SortDescriptor
    Private SortDescriptor2 As New Telerik.WinControls.Data.SortDescriptor
    Private GridViewSummaryItem1 As New Telerik.WinControls.UI.GridViewSummaryItem
    Private GridViewSummaryItem2 As New Telerik.WinControls.UI.GridViewSummaryItem
    Private GridViewSummaryItem3 As New Telerik.WinControls.UI.GridViewSummaryItem
    Private TableViewDefinition1 As New Telerik.WinControls.UI.TableViewDefinition
    Private TableViewDefinition2 As New Telerik.WinControls.UI.TableViewDefinition

    ''' <summary>
    ''' VB array bounds are inclusive, so Datafields holds 101 rows by 3 columns (indices 0–100 and
    ''' 0–2) and Field_Tablebindings holds 101 rows by 4 columns. Code that indexes past 100 or past
    ''' the last column throws IndexOutOfRangeException.
    ''' </summary>
    Dim Datafields(100, 2) As String
    Dim Field_Tablebindings(100, 3) As String

    ''' <summary>
    ''' The second and third sets repeat the same 101-row shapes, one Datafields/Field_Tablebindings
    ''' pair per set.
    ''' </summary>
    Dim Datafields2(100, 2) As String
    Dim Field_Tablebindings2(100, 3) As String

    Dim Datafields3(100, 2) As String
    Dim Field_Tablebindings3(100, 3) As String

    ''' <summary>
    ''' InitializeComponent must run first, since every control touched below is still Nothing until
    ''' it has run. Calling any of these lines earlier would raise a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'Vorhandene Formen
        Me.RadPanel1.BackColor = Color.Silver
        Me.RadPanel2.BackColor = Color.Silver
        Me.RadPanel3.BackColor = Color.Silver

        ' Only these six grids get the silver background. Any other grid on the form keeps its
        ' designer color.
        Me.RadGridView1.BackColor = System.Drawing.Color.Silver
        Me.RadGridView3.BackColor = System.Drawing.Color.Silver
        Me.RadGridView4.BackColor = System.Drawing.Color.Silver
        Me.RadGridView17.BackColor = System.Drawing.Color.Silver
        Me.RadGridView18.BackColor = System.Drawing.Color.Silver
        Me.RadGridView19.BackColor = System.Drawing.Color.Silver

        'Abgerundete Ecken
        Dim RelectangleShape4 As Telerik.WinControls.RoundRectShape = New Telerik.WinControls.RoundRectShape()
        ' The radius of 40 rounds every corner. Because ApplyShapeToControl is True, the control's
        ' own outline follows the shape, not just its painted fill.
        RelectangleShape4.Radius = 40
        Me.RadPanel4.RootElement.Shape = RelectangleShape4
        Me.RadPanel4.RootElement.ApplyShapeToControl = True

        ' A solid gradient style makes the white BackColor fill the panel evenly. The border is
        ' collapsed so no rectangular frame is drawn around the rounded edges.
        Me.RadPanel4.PanelElement.PanelFill.GradientStyle = Telerik.WinControls.GradientStyles.Solid
        Me.RadPanel4.PanelElement.PanelFill.BackColor = Color.White
        Me.RadPanel4.PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        Dim RelectangleShape7 As Telerik.WinControls.RoundRectShape = New Telerik.WinControls.RoundRectShape()
        RelectangleShape7.Radius = 400 ' Must adjust to create circle shape
        'If you want to create circle shape then you must set radius equel to the height of the panel  
        Me.RadPictureBox1.RootElement.Shape = RelectangleShape7
        Me.RadPictureBox1.RootElement.ApplyShapeToControl = True

        ' Here the radius and corner flags are passed to the constructor instead of being set
        ' afterwards. All four flags are True, so all four corners are rounded, the same as
        ' RadPanel4.
        Dim RelectangleShape8 As Telerik.WinControls.RoundRectShape = New Telerik.WinControls.RoundRectShape(40, True, True, True, True)
        Me.RadPanel5.RootElement.Shape = RelectangleShape8
        Me.RadPanel5.RootElement.ApplyShapeToControl = True
        Me.RadPanel5.PanelElement.PanelFill.GradientStyle = Telerik.WinControls.GradientStyles.Solid
        Me.RadPanel5.PanelElement.PanelFill.BackColor = Color.White
        Me.RadPanel5.PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ' RadPanel6, RadPanel7 and RadPanel8 repeat RadPanel5's setup exactly, each with its own
        ' RoundRectShape instance. To change the look of one panel, edit only its own block.
        Dim RelectangleShape9 As Telerik.WinControls.RoundRectShape = New Telerik.WinControls.RoundRectShape(40, True, True, True, True)
        Me.RadPanel6.RootElement.Shape = RelectangleShape9
        Me.RadPanel6.RootElement.ApplyShapeToControl = True
        Me.RadPanel6.PanelElement.PanelFill.GradientStyle = Telerik.WinControls.GradientStyles.Solid
        Me.RadPanel6.PanelElement.PanelFill.BackColor = Color.White
        Me.RadPanel6.PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        Dim RelectangleShape10 As Telerik.WinControls.RoundRectShape = New Telerik.WinControls.RoundRectShape(40, True, True, True, True)
        Me.RadPanel7.RootElement.Shape = RelectangleShape10
        Me.RadPanel7.RootElement.ApplyShapeToControl = True
        Me.RadPanel7.PanelElement.PanelFill.GradientStyle = Telerik.WinControls.GradientStyles.Solid
        Me.RadPanel7.PanelElement.PanelFill.BackColor = Color.White
        Me.RadPanel7.PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        Dim RelectangleShape11 As Telerik.WinControls.RoundRectShape = New Telerik.WinControls.RoundRectShape(40, True, True, True, True)
        Me.RadPanel8.RootElement.Shape = RelectangleShape11
        Me.RadPanel8.RootElement.ApplyShapeToControl = True
        Me.RadPanel8.PanelElement.PanelFill.GradientStyle = Telerik.WinControls.GradientStyles.Solid
        Me.RadPanel8.PanelElement.PanelFill.BackColor = Color.White
        Me.RadPanel8.PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ' Only the first and third corner flags are True, so two corners get a radius of 20 and
        ' the other two stay square.
        Dim roundRectShape As Telerik.WinControls.RoundRectShape = New Telerik.WinControls.RoundRectShape(20, True, False, True, False)
        Me.RadMenu2.RootElement.Shape = roundRectShape
        Me.RadMenu2.RootElement.ApplyShapeToControl = True
        ' The menu fill is set to a fixed RGB color (64, 141, 125). The listed menu items get
        ' white text so they stay readable on it.
        Me.RadMenu2.MenuElement.MenuFill.BackColor = Color.FromArgb(64, 141, 125)
        Me.RadMenuItem1.ForeColor = Color.White
        Me.RadMenuItem2.ForeColor = Color.White
        Me.RadMenuItem3.ForeColor = Color.White
        Me.RadMenuItem6.ForeColor = Color.White
        Me.RadMenuItem7.ForeColor = Color.White
        Me.RadMenuItem8.ForeColor = Color.White
        Me.RadMenuItem9.ForeColor = Color.White
        Me.RadMenuItem10.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' This handler sets each listed MainForm1 string to "" and each print flag to False. As a
    ''' result, numbers, paths and print requests left over from earlier use do not carry into this
    ''' form. It writes to MainForm1 directly, so every other form reading these fields sees the
    ''' cleared values afterwards.
    ''' </summary>
    Private Sub Kontakte_Initialized(sender As Object, e As EventArgs) Handles Me.Initialized
        MainForm1.KontaktNr = ""
        MainForm1.docpath = ""
        MainForm1.AktReNr = ""
        MainForm1.AktANr = ""
        MainForm1.anlagenpath = ""
        MainForm1.vorlagenpath = ""
        MainForm1.scanpath = ""
        MainForm1.SpendenNr = ""
        MainForm1.AktID = ""
        ' The print flags come in five pairs, each with a _Blanko partner, and all ten are
        ' cleared. A newly added pair has to be reset here too, or it will keep whatever value it
        ' had before.
        MainForm1.RPrint = False
        MainForm1.LPrint = False
        MainForm1.RPrint_Blanko = False
        MainForm1.LPrint_Blanko = False
        MainForm1.VA_RPrint = False
        MainForm1.VA_RPrint_Blanko = False
        MainForm1.VA_AnPrint = False
        MainForm1.VA_AnPrint_Blanko = False
        MainForm1.VA_TNPrint = False
        MainForm1.VA_TNPrint_Blanko = False
    End Sub

End Class
