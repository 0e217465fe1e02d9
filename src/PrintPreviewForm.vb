' Shows a print preview of a linked text box's content, lets the user zoom and step through pages,
' and sends the same document to a printer. Each render pass, preview or print, runs BeginPrint,
' then PrintPage once per page, then EndPrint on PrnDoc. The page handler draws a header and
' footer and hands the body to RTB.FormatRange, carrying the next character index in printCharFrom
' between calls. The printedPages count from the latest pass also bounds page-down navigation.
' _textSource must be assigned before the form loads, since Load copies it into RTB.
Imports System.Drawing.Printing

Friend NotInheritable Class PrintPreviewForm

    ''' <summary>
    ''' Index of the first character still to print, reset at the start of each pass and advanced by
    ''' every page.
    ''' </summary>
    Dim printCharFrom As Integer = 0
    ''' <summary>
    ''' Pages rendered in the current or latest pass; it numbers the footer and caps previewPage.
    ''' </summary>
    Dim printedPages As Integer = 0
    Dim previewPage As Integer = 0
    ''' <summary>
    ''' Preview zoom where 1.0 is 100%; the zoom buttons keep it between 0.25 and 5.
    ''' </summary>
    Dim zoomFactor As Double = 0.75
    Public _textSource As LinkTextBox 'GLOBAL REPORT

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub gbPRN_PRINT_Click(sender As Object, e As EventArgs) Handles gbPRN_PRINT.Click

        If PrnDiag.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Mono's preview leaves its own controller on the document; this one sends the pages
            ' to the printer.
            PrnDoc.PrintController = New StandardPrintController()
            PrnDoc.Print()

        End If

    End Sub


    Private Sub gbPRN_SETUP_Click(sender As Object, e As EventArgs) Handles gbPRN_SETUP.Click

        ' The dialog edits a copy of the current settings that is written back only on OK, while
        ' the preview is re-rendered either way.
        PrnPgSetupDiag.PageSettings = PrnDoc.DefaultPageSettings

        If PrnPgSetupDiag.ShowDialog() = DialogResult.OK Then

            PrnDoc.DefaultPageSettings = PrnPgSetupDiag.PageSettings


        End If


        PrnPreViewDoc.InvalidatePreview()

    End Sub


    Private Sub PrnDoc_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrnDoc.BeginPrint

        ' Every pass, preview or real print, restarts from the first character and page one.
        printCharFrom = 0
        printedPages = 0

    End Sub

    Private Sub PrnDoc_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrnDoc.PrintPage

        'DOC.PRINT EVENT

        printedPages += 1

        Dim rpFont As New Font(StringLookup.GetString(-221893284), 10, FontStyle.Regular)

        ' The header sits 25 units above the top margin, outside the area FormatRange fills.
        e.Graphics.DrawString(AppUtilities.BuildHomeUrl() & StringLookup.GetString(-221896612), rpFont, Brushes.Blue, e.MarginBounds.Left, e.MarginBounds.Top - 25)
        rpFont.Dispose()

        Dim rpFont2 As New Font(StringLookup.GetString(-221893284), 10, FontStyle.Regular)

        ' The footer, 5 units under the bottom margin, shows the current date, time and this
        ' page's number.
        e.Graphics.DrawString(StringLookup.GetString(-221896581) _
                              & System.DateTime.Now.ToShortDateString() _
                              & StringLookup.GetString(-221893360) & System.DateTime.Now.ToShortTimeString _
                              & StringLookup.GetString(-221896599) & printedPages.ToString, rpFont2, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom + 5)
        rpFont2.Dispose()

        ' FormatRange lays out text from printCharFrom up to TextLength within this page, and the
        ' index it returns is where the next page continues.
        printCharFrom = RTB.FormatRange(False, e, printCharFrom, RTB.TextLength)

        ' Another PrintPage call follows only while characters remain.
        If printCharFrom < RTB.TextLength Then e.HasMorePages = True Else e.HasMorePages = False


    End Sub



    Private Sub PrnDoc_EndPrint(sender As Object, e As PrintEventArgs) Handles PrnDoc.EndPrint

        'DOC.PRINT ENDS

        RTB.FormatRangeDone() 'RESET REPORT 

    End Sub

    Private Sub PrintPreviewForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Icon = AppResources.GetIcon()
        Text = AppUtilities.BuildHomeUrl() + StringLookup.GetString(-221896550)

        Application.DoEvents()

        ' Margins are in hundredths of an inch, so 39 is about 0.39 inch on each side.
        PrnDoc.DefaultPageSettings.Margins.Bottom = 39
        PrnDoc.DefaultPageSettings.Margins.Left = 39
        PrnDoc.DefaultPageSettings.Margins.Right = 39
        PrnDoc.DefaultPageSettings.Margins.Top = 39
        PrnDoc.DefaultPageSettings.Landscape = False

        RTB = _textSource

        PrnPreViewDoc.Document = PrnDoc
        PrnPreViewDoc.Document.DocumentName = StringLookup.GetString(-221892893)
        PrnPreViewDoc.Zoom = zoomFactor

        PrnPreViewDoc.StartPage = 0
        Text = AppUtilities.BuildHomeUrl() + StringLookup.GetString(-221896565) + ZoomText(zoomFactor)

    End Sub

    Private Sub PrintPreviewForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' RTB refers to the same text box as _textSource, so closing the preview also disposes the
        ' caller's text box.
        _textSource.Dispose()
        RTB.Dispose()
        Dispose()

    End Sub

    Private Sub btZOOMOUT_Click(sender As Object, e As System.EventArgs) Handles btZOOMOUT.Click

        ' Lowers the zoom: by 1 above 100%, otherwise by 0.25 with a floor of 0.25. For example,
        ' 1.5 goes to 0.5 and 0.25 stays at 0.25.
        If zoomFactor > 1 Then zoomFactor -= 1 Else If zoomFactor <= 1 Then zoomFactor -= 0.25 : If zoomFactor < 0.25 Then zoomFactor = 0.25

        PrnPreViewDoc.Zoom = zoomFactor

        Text = AppUtilities.BuildHomeUrl() + StringLookup.GetString(-221896565) + ZoomText(zoomFactor)

    End Sub

    Private Sub btZOOM_Click(sender As Object, e As System.EventArgs) Handles btZOOM.Click

        zoomFactor = 1.0
        PrnPreViewDoc.Zoom = zoomFactor
        Text = AppUtilities.BuildHomeUrl() + StringLookup.GetString(-221896565) + ZoomText(zoomFactor)

    End Sub

    Private Sub btZOOMIN_Click(sender As Object, e As System.EventArgs) Handles btZOOMIN.Click

        ' Above 100% the zoom steps by whole units up to 5, and below it by 0.25, so the default
        ' 0.75 reaches exactly 1.0.
        If zoomFactor >= 1 Then
            zoomFactor += 1
            If zoomFactor > 5 Then zoomFactor = 5
        ElseIf zoomFactor < 1 Then
            zoomFactor += 0.25
        End If

        PrnPreViewDoc.Zoom = zoomFactor
        Text = AppUtilities.BuildHomeUrl() + StringLookup.GetString(-221896565) + ZoomText(zoomFactor)

    End Sub

    Private Function ZoomText(c As Double) As String

        ' For example, 0.75 gives 75 followed by the looked-up suffix.
        Return (c * 100).ToString + StringLookup.GetString(-221896517)

    End Function

    Private Sub btPGDN_Click(sender As Object, e As EventArgs) Handles btPGDN.Click

        previewPage += 1
        ' Clamps to the last page rendered by the latest pass, so with 3 printed pages previewPage
        ' stops at 2.
        If previewPage > printedPages - 1 Then previewPage = printedPages - 1
        PrnPreViewDoc.StartPage = previewPage

    End Sub

    Private Sub btPGUP_Click(sender As Object, e As EventArgs) Handles btPGUP.Click

        previewPage -= 1
        If previewPage < 0 Then previewPage = 0
        PrnPreViewDoc.StartPage = previewPage

    End Sub

End Class
