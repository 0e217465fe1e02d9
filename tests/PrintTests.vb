Imports System.Drawing.Printing

''' <summary>
''' Printing needs a printer: the tests run with the stand-in of stubs/printer.sh, whose queue
''' writes each job as a PDF file into /tmp/printed.
''' </summary>
Public Class PrintTests
    Inherits FormTest

    ''' <summary>
    ''' The queue's output folder lies outside the test's own folder, so PDFs from earlier jobs
    ''' remain there and are told apart by name.
    ''' </summary>
    Private Const Printed As String = "/tmp/printed"

    ''' <summary>
    ''' A saved plan of three tasks with forty subtasks each, too long for one page.
    ''' </summary>
    Private Function StartWithLongPlan() As MainForm
        Dim db As New clsDATABASE With {.Name = "Plan"}
        For i As Integer = 1 To 3
            ' 3 top-level tasks with 40 steps each give 123 tasks; each step's Predecessor is its
            ' task's ID.
            Dim top As New clsTASK With {.Predecessor = db.ID, .Subject = "Task " & i, .Priority = 1}
            db.TaskAdd(top)
            For j As Integer = 1 To 40
                db.TaskAdd(New clsTASK With {.Predecessor = top.ID, .Subject = "Step " & i & "." & j, .Progress = If(j = 1, 100, 0)})
            Next
        Next
        AppUtilities.SaveDatabase(Folder & StringLookup.GetString(-221895484), db)
        Return StartMainForm()
    End Function

    ''' <summary>
    ''' Runs the document's own print events into a preview and counts the pages.
    ''' </summary>
    Private Shared Function RenderPages(ByVal doc As PrintDocument) As PreviewPageInfo()
        Dim controller As New PreviewPrintController
        ' A PreviewPrintController renders pages to images instead of sending them to a printer.
        ' Setting PrintController back to Nothing afterwards lets later Print calls use the
        ' document's default controller again.
        doc.PrintController = controller
        ' Print raises PrintPage until a handler leaves HasMorePages False, so the length of the
        ' returned array is the page count.
        doc.Print()
        doc.PrintController = Nothing
        Return controller.GetPreviewPageInfo()
    End Function

    Private Shared Function OpenPreview(ByVal text As String) As PrintPreviewForm
        Dim frm As New PrintPreviewForm
        frm._textSource = New LinkTextBox With {.Text = text}
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Sub ClickOk(ByVal dialog As Form)
        ' Clicks the dialog's AcceptButton or, failing that, the first control named button_ok
        ' anywhere in its control tree.
        CType(If(dialog.AcceptButton, dialog.Controls.Find("button_ok", True)(0)), IButtonControl).PerformClick()
    End Sub

    <Fact>
    Public Sub PreviewRunsAPlanOverSeveralPagesAndStepsThroughThem()
        Dim frm As MainForm = StartWithLongPlan()
        Dim pages As Integer
        Dim startPages As New List(Of Integer)
        WhenShown("PrintPreviewForm", Sub(f)
                                          Dim preview As PrintPreviewForm = CType(f, PrintPreviewForm)
                                          pages = RenderPages(preview.PrnDoc).Length
                                          For i As Integer = 1 To pages
                                              preview.btPGDN.PerformClick()
                                              startPages.Add(preview.PrnPreViewDoc.StartPage)
                                          Next
                                          For i As Integer = 1 To pages
                                              preview.btPGUP.PerformClick()
                                              startPages.Add(preview.PrnPreViewDoc.StartPage)
                                          Next
                                          preview.Close()
                                      End Sub)
        frm.PrintButton.PerformClick()

        Assert.InRange(pages, 2, 10)
        ' With 3 pages, three page-down clicks give start pages 1, 2, 2, because StartPage stops
        ' at the last page's index. Three page-up clicks then give 1, 0, 0.
        Dim expected As New List(Of Integer)
        For i As Integer = 1 To pages
            expected.Add(Math.Min(i, pages - 1))
        Next
        For i As Integer = 1 To pages
            expected.Add(Math.Max(pages - 1 - i, 0))
        Next
        Assert.Equal(expected, startPages)
    End Sub

    <Fact>
    Public Sub LinkTextBoxTellsWhereTheNextPageStarts()
        ' Lines are joined with a bare line feed, the only break FormatRange looks for.
        Dim box As New LinkTextBox With {.Text = String.Join(vbLf, Enumerable.Range(1, 200).Select(Function(i) "Line " & i))}
        Dim starts As New List(Of Integer)
        Dim doc As New PrintDocument
        AddHandler doc.PrintPage, Sub(sender, e)
                                      Dim from As Integer = If(starts.Count = 0, 0, starts.Last())
                                      starts.Add(box.FormatRange(False, e, from, box.TextLength))
                                      ' FormatRange returns TextLength only once the rest of the
                                      ' text has fit, which ends the job.
                                      e.HasMorePages = starts.Last() < box.TextLength
                                  End Sub
        RenderPages(doc)

        Assert.True(starts.Count > 1)
        Assert.Equal(box.TextLength, starts.Last())
        For Each start As Integer In starts.Take(starts.Count - 1)
            Assert.StartsWith("Line ", box.Text.Substring(start))
        Next
    End Sub

    <Fact>
    Public Sub ZoomButtonsStepTheZoomAndTheTitleShowsIt()
        Dim frm As PrintPreviewForm = OpenPreview("Plan")
        Dim zooms As New List(Of Double)
        ' The expected zooms show the steps: zoom-in rises to 5 and stops there, and btZOOM resets
        ' to 1. Zoom-out falls by 1 above 1 and by 0.25 below it, stopping at 0.25.
        For Each button As ImageButton In {frm.btZOOMIN, frm.btZOOMIN, frm.btZOOMIN, frm.btZOOMIN, frm.btZOOMIN, frm.btZOOMIN, frm.btZOOMOUT, frm.btZOOM, frm.btZOOMOUT, frm.btZOOMOUT, frm.btZOOMOUT, frm.btZOOMOUT}
            button.PerformClick()
            zooms.Add(frm.PrnPreViewDoc.Zoom)
        Next

        Assert.Equal({1.0, 2.0, 3.0, 4.0, 5.0, 5.0, 4.0, 1.0, 0.75, 0.5, 0.25, 0.25}, zooms)
        Assert.EndsWith(StringLookup.GetString(-221896565) & "25" & StringLookup.GetString(-221896517), frm.Text)
    End Sub

    <Fact>
    Public Sub PageSetupChangesThePagesOfThePreview()
        Dim frm As PrintPreviewForm = OpenPreview("Plan")
        ' The page setup dialog is modal, so landscape is chosen and confirmed from the callback
        ' registered before the click.
        WhenShown("DialogForm", Sub(f)
                                    CType(f.Controls.Find("radio_landscape", True)(0), RadioButton).Checked = True
                                    ClickOk(f)
                                End Sub)
        frm.gbPRN_SETUP.PerformClick()

        Assert.True(frm.PrnDoc.DefaultPageSettings.Landscape)
        Dim page As Rectangle
        ' MarginBounds is taken from a real render, so the check covers the page the preview
        ' draws, not only the Landscape flag.
        AddHandler frm.PrnDoc.PrintPage, Sub(sender, e) page = e.MarginBounds
        RenderPages(frm.PrnDoc)
        Assert.True(page.Width > page.Height)
    End Sub

    <Fact>
    Public Sub PrintingAfterOkSendsEveryPageToThePrinter()
        Dim frm As MainForm = StartWithLongPlan()
        ' PDFs already in the folder are noted first, so only the file from this job is looked
        ' for.
        Dim before As String() = Directory.GetFiles(Printed, "*.pdf")
        WhenShown("PrintPreviewForm", Sub(f)
                                          ' The print dialog opens inside the preview's modal
                                          ' loop, so its answer is registered from the preview's
                                          ' callback just before the print click.
                                          WhenShown("DialogForm", AddressOf ClickOk)
                                          CType(f, PrintPreviewForm).gbPRN_PRINT.PerformClick()
                                          f.Close()
                                      End Sub)
        frm.PrintButton.PerformClick()

        Dim pdf As String = Nothing
        ' The queue writes the PDF in its own time; the test waits up to 30 seconds for a new,
        ' non-empty file.
        Assert.True(WaitFor(Function()
                                pdf = Directory.GetFiles(Printed, "*.pdf").Except(before).FirstOrDefault()
                                Return pdf IsNot Nothing AndAlso New FileInfo(pdf).Length > 0
                            End Function, 30000))
        Threading.Thread.Sleep(500)
        ' Every page starts with the header. Mono's PostScript output places text at points where
        ' hundredths of an inch are meant, so the lowest quarter of each page, with the footer,
        ' falls off the paper; the footer is not looked for.
        Dim pages As String() = PdfText(pdf).Split(ChrW(12)).Where(Function(p) p.Trim() <> String.Empty).ToArray()
        ' pdftotext ends each page with a form feed, so blank pieces, such as the one after the
        ' last feed, are dropped before counting.
        Assert.InRange(pages.Length, 2, 10)
        Assert.All(pages, Sub(p) Assert.StartsWith(AppUtilities.BuildHomeUrl() & StringLookup.GetString(-221896612), p))
        ' The line feed after Step 1.1 keeps Step 1.10 to 1.19 from matching.
        Assert.Contains("Step 1.1" & vbLf, pages(0))
        Assert.Contains("Step 3.40", pages.Last())
    End Sub

    ''' <summary>
    ''' The text of a PDF file, one form feed between pages, by pdftotext.
    ''' </summary>
    Private Shared Function PdfText(ByVal pdf As String) As String
        ' UseShellExecute must be False to redirect output, and the trailing dash makes pdftotext
        ' write to standard output.
        Dim info As New Diagnostics.ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Diagnostics.Process = Diagnostics.Process.Start(info)
            Dim text As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return text
        End Using
    End Function

    <Fact>
    Public Sub XmlViewerPreviewsTheFileTextPageByPage()
        Dim file As String = Folder & "long.txt"
        IO.File.WriteAllLines(file, Enumerable.Range(1, 300).Select(Function(i) "Line " & i))
        Dim frm As New TextPrintForm With {.FilePath = file}
        frm.Show()
        Dim pages As Integer
        ' This handler also runs during the RenderPages call at the end. However, pages is read as
        ' the first argument before that render starts, so the comparison uses the preview's
        ' count.
        AddHandler frm.prnDOC.PrintPage, Sub(sender, e) pages += 1
        WhenShown("PrintPreviewDialog", Sub(f)
                                            ' Waits until the preview has raised at least one
                                            ' PrintPage before closing it.
                                            WaitFor(Function() pages > 0)
                                            f.Close()
                                        End Sub)
        frm.btPRINT.PerformClick()

        Assert.InRange(pages, 2, 30)
        ' The preview's print button prints the document again, after the preview used up its pages.
        Assert.Equal(pages, RenderPages(frm.prnDOC).Length)
    End Sub
End Class
