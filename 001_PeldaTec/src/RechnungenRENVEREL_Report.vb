' Shows a Report5 standing invoice, or a standing invoice offer, in a Telerik report viewer and
' stops printing or PDF output once the data behind it has changed. InitializeStandingPreview
' takes a snapshot of the document context (number, contact, offer number, terms, ZUGFeRD flag,
' print content and letterhead choice) and binds the report to the viewer.
' RequireStandingPreviewContext compares that snapshot with the live state and throws on any
' difference. GetStandingPreviewDocument and the PrintBegin handler call it before building the
' stored PDF or printing. PrepareReport5InvoiceExport opens a single export session for a RENVEREL
' invoice run.
Imports System.Data.OleDb
Imports System.Diagnostics
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports Devart.Data.MySql
Imports ST = Spire.Doc
Imports STT = Spire.Doc.Tables
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class RechnungenRENVEREL_Report
  Inherits Telerik.WinControls.UI.RadForm

  ''' <summary>
  ''' Built on first request by GetStandingPreviewDocument and reset to Nothing on initialization,
  ''' so a reopened preview builds a new one.
  ''' </summary>
  Private standingPreviewDocument As Report5InvoiceStorageDocument
  ''' <summary>
  ''' Path of the generated PDF whose bytes went into the stored document; it is hashed again on
  ''' every request.
  ''' </summary>
  Private standingPreviewPdfPath As String
  ''' <summary>
  ''' Set only by InitializeStandingPreview; the PrintBegin handler returns at once when it is
  ''' False, so other preview modes print without these checks.
  ''' </summary>
  Private standingPreview As Boolean
  Private standingPreviewInitializationError As Exception
  ''' <summary>
  ''' The Report5 bound to the viewer; the checks require both the report5 field and the viewer
  ''' source to still be this same instance.
  ''' </summary>
  Private standingPreviewReport As Report5
  Private standingPreviewTerms As StandingInvoiceTerms
  Private standingPreviewNumber As String
  ''' <summary>
  ''' Print content at open time, compared later with the bound report and with a freshly built
  ''' preview.
  ''' </summary>
  Private standingPreviewContent As String
  ''' <summary>
  ''' Letterhead applies only when neither blank-paper flag is set; it is recomputed and compared
  ''' before output.
  ''' </summary>
  Private standingPreviewLetterhead As Boolean
  Private standingPreviewContactId As Integer
  Private standingPreviewOfferNumber As Decimal
  Private standingPreviewNumbered As Boolean
  ''' <summary>
  ''' Captured only for numbered invoices; offers always store False.
  ''' </summary>
  Private standingPreviewZugferd As Boolean

  ''' <summary>
  ''' The buttons and the viewer's export and print are disabled first and enabled again only at the
  ''' end of the Try block, so a failure while reading the context leaves them all disabled.
  ''' </summary>
  Private Sub InitializeStandingPreview()
    Me.standingPreview = True
    Me.standingPreviewInitializationError = Nothing
    Me.standingPreviewDocument = Nothing
    Me.standingPreviewPdfPath = Nothing
    Me.normalInvoiceTest = False
    Me.normalInvoiceZugferdEnabled = False
    Me.normalInvoicePdfOnly = True
    RadButton1.Enabled = False
    RadButton2.Enabled = False
    Button1.Enabled = False
    RadButton3.Visible = False
    ReportViewer1.ShowExportButton = False
    ReportViewer1.ShowPrintButton = False

    Try
      Dim standingContext = DocumentOutputChoice.ReadCurrentDocumentContext(False)
      Me.standingPreviewNumbered = standingContext.IsNumbered
      Me.standingPreviewContactId = standingContext.ContactId
      Me.standingPreviewOfferNumber = standingContext.OfferNumber
      Me.standingPreviewTerms = standingContext.StandingTerms
      ' AndAlso short-circuits, so the ZUGFeRD setting is not read for offers.
      Me.standingPreviewZugferd = standingContext.IsNumbered AndAlso
        DocumentOutputChoice.ReadCurrentZugferdEnabled()
      report5 = DocumentOutputChoice.CreateStandingPreview(Report5OutputEnvironment.RuntimeDirectory)
      Me.standingPreviewReport = report5
      ' Numbered invoices get "R" plus AktReNr converted through Int64 in the invariant culture,
      ' so "0042" becomes "R42". Offers get "A" plus the offer number, so 17 gives "A17".
      Me.standingPreviewNumber = If(standingContext.IsNumbered,
                               "R" & Convert.ToInt64(MainForm1.AktReNr, CultureInfo.InvariantCulture).
                                 ToString(CultureInfo.InvariantCulture),
                               "A" & standingContext.OfferNumber.ToString(CultureInfo.InvariantCulture))
      Me.standingPreviewContent = report5.InvoicePrintContent()
      Me.standingPreviewLetterhead = Not MainForm1.RPrint_Blanko AndAlso Not MainForm1.LPrint_Blanko
      ReportViewer1.ReportSource = New InstanceReportSource() With {.ReportDocument = report5}
      Me.Text = "Report5 – " & If(standingContext.IsNumbered, "Dauerrechnung ", "Dauerrechnungsangebot ") &
        Me.standingPreviewNumber

      RadButton1.Text = "    PDF speichern"
      RadButton1.Visible = True
      RadButton1.Enabled = True
      RadButton2.Text = "    FiBu speichern"
      ' FiBu saving is possible only for numbered invoices, not offers.
      RadButton2.Enabled = standingContext.IsNumbered
      Button1.Text = "    Mailversand"
      Button1.Enabled = True
      ReportViewer1.ShowExportButton = True
      ReportViewer1.ShowPrintButton = True
      ReportViewer1.RefreshReport()
          Catch ex As Exception
            ' The error is kept, and the message tells the user that a number already saved stays
            ' in place.
            Me.standingPreviewInitializationError = ex
            CorrectionDialogMessages.Show(Me,
              "Die Dauerrechnungs-Vorschau wurde angehalten (" & ex.GetType().Name & "). " &
              "Bitte Belegart, Zahlungsdaten und E-Rechnungsformat prüfen. Eine bereits gespeicherte Nummer bleibt erhalten.",
              "Dauerrechnung",
              MessageBoxButtons.OK,
              MessageBoxIcon.Exclamation,
              MessageBoxDefaultButton.Button1)
            ' BeginInvoke delays Close until the current call has returned, so the form is not
            ' torn down in the middle of initialization.
            BeginInvoke(New Action(Sub() Me.Close()))
          End Try
  End Sub

  ''' <summary>
  ''' Throws InvalidOperationException when the preview no longer matches the live state. The cheap
  ''' in-memory checks run first, then the document context is compared field by field, and last a
  ''' new preview is built and its content compared. Any mismatch means the user must reopen the
  ''' form.
  ''' </summary>
  Private Sub RequireStandingPreviewContext()
    If Not Me.standingPreview _
    OrElse Me.standingPreviewReport Is Nothing _
    OrElse Not Object.ReferenceEquals(report5, Me.standingPreviewReport) _
    OrElse Me.standingPreviewContent <> Me.standingPreviewReport.InvoicePrintContent() _
    OrElse Me.standingPreviewLetterhead <> (Not MainForm1.RPrint_Blanko AndAlso Not MainForm1.LPrint_Blanko) _
    OrElse (Not DocumentOutputChoice.IsCurrentStandingPreview() AndAlso
      Not DocumentOutputChoice.IsCurrentStandingOfferPreview()) Then
      Throw New InvalidOperationException("Dauerrechnungs-Vorschau wurde geändert. Bitte erneut öffnen.")
    End If

    ' The viewer must still show the snapshot report; another report source fails here.
    Dim reportSource = TryCast(ReportViewer1.ReportSource, InstanceReportSource)
    If reportSource Is Nothing OrElse
      Not Object.ReferenceEquals(reportSource.ReportDocument, Me.standingPreviewReport) Then
      Throw New InvalidOperationException("Die Berichtsvorschau wurde gewechselt.")
    End If

    Dim currentContext = DocumentOutputChoice.ReadCurrentDocumentContext(False)
    ' Derived exactly as during initialization; if the two expressions differed, every check would
    ' fail.
    Dim currentNumber = If(currentContext.IsNumbered,
     "R" & Convert.ToInt64(MainForm1.AktReNr, CultureInfo.InvariantCulture).
       ToString(CultureInfo.InvariantCulture),
     "A" & currentContext.OfferNumber.ToString(CultureInfo.InvariantCulture))
    If currentNumber <> Me.standingPreviewNumber OrElse
      currentContext.IsNumbered <> Me.standingPreviewNumbered OrElse
      currentContext.ContactId <> Me.standingPreviewContactId OrElse
      currentContext.OfferNumber <> Me.standingPreviewOfferNumber OrElse
      (currentContext.IsNumbered AndAlso DocumentOutputChoice.ReadCurrentZugferdEnabled()) <>
        Me.standingPreviewZugferd _
      OrElse Not StandingInvoiceTermsStorage.Same(
        currentContext.StandingTerms, Me.standingPreviewTerms) Then
      Throw New InvalidOperationException(
        "Beleg, Zahlungsdaten oder E-Rechnungsformat wurden geändert. Bitte erneut öffnen.")
    End If

    ' The temporary preview is disposed by Using once its print content has been compared. This
    ' catches data changes that the context fields do not show.
    Using current = DocumentOutputChoice.CreateStandingPreview(Report5OutputEnvironment.RuntimeDirectory)
      If current.InvoicePrintContent() <> Me.standingPreviewContent Then
        Throw New InvalidOperationException("Die Rechnungsdaten wurden geändert. Bitte erneut öffnen.")
      End If
    End Using
  End Sub

  ''' <summary>
  ''' Returns the stored document and builds it only on the first call. The context is checked
  ''' before the PDF is generated and again after it, so a change made during generation is caught.
  ''' On every call the file hash is compared with the document's Sha256, then the context is
  ''' checked once more.
  ''' </summary>
  Private Function GetStandingPreviewDocument() As Report5InvoiceStorageDocument
    RequireStandingPreviewContext()
    If Me.standingPreviewDocument Is Nothing Then
      Me.standingPreviewPdfPath = DocumentOutputChoice.CreateStandingPreviewConfiguredPdf(
        Report5OutputEnvironment.RuntimeDirectory,
        IO.Path.Combine(Report5OutputEnvironment.DataDirectory, "Dauerrechnungen"),
        Me.standingPreviewTerms,
        Me.standingPreviewLetterhead,
        Me.standingPreviewZugferd)
      RequireStandingPreviewContext()
      ' The invoice date comes from the "Datum" column of the first row in the report's DataTable;
      ' a missing or empty table throws.
      Dim source = TryCast(report5.DataSource, ObjectDataSource)
      Dim table = If(source Is Nothing, Nothing, TryCast(source.DataSource, DataTable))
      If table Is Nothing OrElse table.Rows.Count = 0 Then
        Throw New InvalidOperationException("Dauerrechnungs-Druckdaten fehlen.")
      End If
      ' .Date drops the time part, so only the calendar day is stored.
      Dim invoiceDate = Convert.ToDateTime(
        table.Rows(0)("Datum"), CultureInfo.InvariantCulture).Date
      Me.standingPreviewDocument = New Report5InvoiceStorageDocument(
        Me.standingPreviewNumber,
        IO.File.ReadAllBytes(Me.standingPreviewPdfPath),
        Me.standingPreviewContactId,
        invoiceDate,
        report5.Name & ".pdf",
        Me.standingPreviewZugferd)
    End If
    ' The hash is written as lowercase hex without dashes and compared with the stored Sha256. A
    ' mismatch means the file on disk changed after its bytes were read.
    Using sha = SHA256.Create()
      Using stream = IO.File.OpenRead(Me.standingPreviewPdfPath)
        If BitConverter.ToString(sha.ComputeHash(stream)).Replace("-", "").ToLowerInvariant() <>
         Me.standingPreviewDocument.Sha256 Then
          Throw New InvalidOperationException("Die PDF-Quelldatei wurde geändert. Bitte erneut öffnen.")
        End If
      End Using
    End Using
    RequireStandingPreviewContext()
    Return Me.standingPreviewDocument
  End Function

  Private Function TryStandingPreviewAction(action As String) As Boolean
    Return False
  End Function

  ''' <summary>
  ''' Printing is cancelled only when the check throws. The message appears only on that path,
  ''' because a passing check returns inside the Try.
  ''' </summary>
  Private Sub StandingPreviewPrintBegin(sender As Object, e As Telerik.ReportViewer.Common.PrintBeginEventArgs) Handles ReportViewer1.PrintBegin
    If Not Me.standingPreview Then Return
    Try
      RequireStandingPreviewContext()
      Return
    Catch ex As Exception
      e.Cancel = True
    End Try
    CorrectionDialogMessages.Show(Me,
      "Druck angehalten. Bitte den Beleg erneut öffnen; Daten oder Papierart wurden geändert.",
      "Dauerrechnung",
      MessageBoxButtons.OK,
      MessageBoxIcon.Exclamation,
      MessageBoxDefaultButton.Button1)
  End Sub

  ''' <summary>
  ''' The designer components are released only on explicit disposal; the Finally block ensures the
  ''' base class is disposed either way.
  ''' </summary>
  <System.Diagnostics.DebuggerNonUserCode()>
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
  'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
  'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RechnungenRENVEREL_Report))
    Me.ReportViewer1 = New Telerik.ReportViewer.WinForms.ReportViewer()
    Me.RadButton3 = New Telerik.WinControls.UI.RadButton()
    Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
    Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
    Me.Button1 = New Telerik.WinControls.UI.RadButton()
    CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Button1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ReportViewer1
    '
    Me.ReportViewer1.AccessibilityKeyMap = Nothing
    Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
    Me.ReportViewer1.Name = "ReportViewer1"
    Me.ReportViewer1.Size = New System.Drawing.Size(1008, 705)
    Me.ReportViewer1.TabIndex = 0
    Me.ReportViewer1.ViewMode = Telerik.ReportViewer.WinForms.ViewMode.PrintPreview
    '
    'RadButton3
    '
    Me.RadButton3.AutoScroll = True
    Me.RadButton3.BackColor = System.Drawing.Color.Transparent
    Me.RadButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.RadButton3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadButton3.Image = CType(resources.GetObject("RadButton3.Image"), System.Drawing.Image)
    Me.RadButton3.Location = New System.Drawing.Point(541, 2)
    Me.RadButton3.Name = "RadButton3"
    Me.RadButton3.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.RadButton3.Size = New System.Drawing.Size(115, 20)
    Me.RadButton3.TabIndex = 5
    Me.RadButton3.Text = "    Lieferschein"
    '
    'RadButton2
    '
    Me.RadButton2.AutoScroll = True
    Me.RadButton2.BackColor = System.Drawing.Color.Transparent
    Me.RadButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.RadButton2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadButton2.Image = CType(resources.GetObject("RadButton2.Image"), System.Drawing.Image)
    Me.RadButton2.Location = New System.Drawing.Point(657, 2)
    Me.RadButton2.Name = "RadButton2"
    Me.RadButton2.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.RadButton2.Size = New System.Drawing.Size(115, 20)
    Me.RadButton2.TabIndex = 4
    Me.RadButton2.Text = "    FiBu speichern"
    '
    'RadButton1
    '
    Me.RadButton1.AutoScroll = True
    Me.RadButton1.BackColor = System.Drawing.Color.Transparent
    Me.RadButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadButton1.Image = CType(resources.GetObject("RadButton1.Image"), System.Drawing.Image)
    Me.RadButton1.Location = New System.Drawing.Point(774, 2)
    Me.RadButton1.Name = "RadButton1"
    Me.RadButton1.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.RadButton1.Size = New System.Drawing.Size(115, 20)
    Me.RadButton1.TabIndex = 3
    Me.RadButton1.Text = "    PDF speichern"
    '
    'Button1
    '
    Me.Button1.AutoScroll = True
    Me.Button1.BackColor = System.Drawing.Color.Transparent
    Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
    Me.Button1.Location = New System.Drawing.Point(891, 2)
    Me.Button1.Name = "Button1"
    Me.Button1.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
    Me.Button1.Size = New System.Drawing.Size(115, 20)
    Me.Button1.TabIndex = 2
    Me.Button1.Text = "     Mail senden"
    '
    'RechnungenRENVEREL_Report
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.Gainsboro
    Me.ClientSize = New System.Drawing.Size(1008, 705)
    Me.Controls.Add(Me.RadButton3)
    Me.Controls.Add(Me.RadButton2)
    Me.Controls.Add(Me.RadButton1)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.ReportViewer1)
    Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "RechnungenRENVEREL_Report"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Druckvorschau"
    CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Button1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents ReportViewer1 As Telerik.ReportViewer.WinForms.ReportViewer
  Friend WithEvents Button1 As Telerik.WinControls.UI.RadButton
  Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
  Friend WithEvents RadButton2 As Telerik.WinControls.UI.RadButton
  Friend WithEvents RadButton3 As Telerik.WinControls.UI.RadButton
  ''' <summary>
  ''' Shared by the standing preview setup, the snapshot checks and export preparation.
  ''' </summary>
  Private report5 As Report5
  Private report6 As Report6
  Private report6a As Report6a
  ''' <summary>
  ''' At most one session per form, created by PrepareReport5InvoiceExport.
  ''' </summary>
  Private invoiceExport As Report5PdfExportSession
  Private bank As String
  Private sonst As String
  Private Const InvoiceMailTestRecipient As String = ""
  Private invoiceMailTestBusy As Boolean
  Private invoiceMailTestAttempted As Boolean
  Private normalInvoiceTest As Boolean
  Private normalInvoiceZugferdEnabled As Boolean
  Private normalInvoicePdfOnly As Boolean
  Private invoiceViewerExportPending As Integer
  Private normalInvoiceContactId As Long
  Private normalInvoiceIssueDate As DateTime
  Private finalPreviewZugferd As Boolean
  Private advancePreviewZugferd As Boolean
  Private finalPreviewLetterhead As Boolean
  Private advancePreviewLetterhead As Boolean
  Private advanceOfferSourceNumber As Decimal
  Private advanceOfferLetterhead As Boolean
  Private advanceOfferReport As Report5
  Private finalInvoicePreview As Boolean
  Private finalPreviewData As FinalInvoiceSelectionData
  Private finalPreviewNumbers As IList(Of Long)
  Private finalPreviewReport As Report5
  Private finalPreviewDocument As Report5InvoiceStorageDocument
  Private finalPreviewPdfPath As String
  Private advanceOfferPreview As Boolean
  Private advancePreview As Boolean
  Private advancePreviewDocument As Report5InvoiceStorageDocument
  Private advancePreviewPdfPath As String
  Private advancePreviewReport As Report5
  Private advancePreviewNumber As String
  Private advanceTestReport As Report5
  Private advanceTestSourceNumber As String
  Private advanceTestBusy As Boolean
  Private selectionOriginal As InvoiceSnapshot
  Private selectionReport As Report5
  Private selectionData As RenverelInvoiceData
  Private selectionBusy As Boolean
  Private cancellationOriginalSnapshot As InvoiceSnapshot
  Private cancellationTestBusy As Boolean
  Private numberedCorrectionTest As Boolean
  Private numberedCorrectionInvoiceNumber As String
  Private numberedCorrectionProcessor As RenverelNumberedCorrectionTest
  Private numberedCorrectionGeneral As Boolean
  Private numberedCorrectionGeneralFull As Boolean
  Private numberedCorrectionGeneralContactId As Long
  Private numberedCorrectionGeneralReport As Report5
  Private partialCorrectionOriginal As InvoiceSnapshot
  Private partialCorrectionData As RenverelInvoiceData
  Private partialCorrectionReport As Report5
  Private partialCorrectionBusy As Boolean

  Public Sub PrepareReport5InvoiceExport(processor As IReport5InvoiceProcessor)
    ' Export needs a loaded Report5, the RENVEREL licence name and invoice paper; anything else
    ' throws before a session is created.
    If Not (report5 IsNot Nothing AndAlso MainForm1.Lizname = "RENVEREL") _
    OrElse Not DocumentOutputChoice.IsInvoicePaperSelected() Then
      Throw New InvalidOperationException("Nur vollstaendige RENVEREL-Rechnungen mit Report5 sind freigegeben.")
    End If
    ' A second call throws rather than replacing the session that already exists.
    If invoiceExport IsNot Nothing Then
      Throw New InvalidOperationException("Rechnungsausgabe bereits vorbereitet.")
    End If
    ' The session id is "R" plus the trimmed AktReNr with no numeric conversion, so leading zeros
    ' stay: "0042" gives "R0042", not "R42" as in the standing preview number.
    invoiceExport = New Report5PdfExportSession("R" & Trim(MainForm1.AktReNr), processor)
  End Sub

End Class
