' Shows a text file in a text box, saves edits to the same file and prints through a preview
' dialog. FilePath must be set before the form loads, because Load reads it at once. For printing,
' BeginPrint copies the whole text into strCURRDATA. Each PrintPage then measures how much of that
' copy fits, draws it, cuts it off the front and reports whether more pages remain.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing

Partial Class TextPrintForm

    Public FilePath As String = String.Empty
    ''' <summary>
    ''' Holds the text not yet printed in the current pass. It is shortened by each page.
    ''' </summary>
    Private strCURRDATA As String = String.Empty

#Region "FORM HANDLERS"

    Private Sub frmLOG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Icon = AppResources.GetIcon()

        Text = AppUtilities.BuildHomeUrl() + " LOG DATA"

        System.Windows.Forms.Application.DoEvents()

        viewFILE()

        tsslMSG.Text = "PASSED IN FILE: " + FilePath

    End Sub


#End Region

#Region "BUTTON HANDLERS"


    Private Sub btSAVE_Click(sender As Object, e As EventArgs) Handles BtSAVE.Click

        Dim bytContent As Byte()

        Dim fs As FileStream = Nothing
        Try
            ' FileMode.Create empties an existing file or makes a new one. GetBytes writes no
            ' byte-order mark.
            fs = New FileStream(FilePath, FileMode.Create)

            bytContent = New UTF8Encoding().GetBytes(tbOUTPUT.Text)

            fs.Write(bytContent, 0, bytContent.Length)

            MessageBox.Show("FILE SUCCESSFULLY SAVED!", "SAVED", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch
            ' Any failure gets this same message, whether opening, encoding or writing failed. The
            ' Finally block closes the stream only if it was opened.
            MessageBox.Show("UNABLE TO SAVE FILE!", "PROBLEM", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If fs IsNot Nothing Then fs.Close()

        End Try

    End Sub


    Private Sub btPRINT_Click(sender As Object, e As EventArgs) Handles btPRINT.Click


        prnDOC.DocumentName = "PRINT LOG"
        prnDOC.PrinterSettings.PrintRange = PrintRange.AllPages
        Dim mgn As New Margins(20, 20, 20, 20)
        prnDOC.DefaultPageSettings.Margins = mgn


        'PRINT PREVIEW INSTEAD OF DIRECT PRINTING
        prnPrevDiag.PrintPreviewControl.UseAntiAlias = True
        prnPrevDiag.ShowDialog()

    End Sub

#End Region

#Region "FUNCTIONS"

    ''' <summary>
    ''' Every line is re-appended with Environment.NewLine, so the shown text ends with a newline
    ''' and uses one line-ending style even when the file did not.
    ''' </summary>
    Private Sub viewFILE()

        Dim strTEMP As String

        Dim tReader As New StreamReader(FilePath)

        strTEMP = String.Empty

        Dim strContent As New ArrayList()

        Do

            strTEMP = tReader.ReadLine()

            If strTEMP IsNot Nothing Then
                strContent.Add(strTEMP)

            End If

        Loop Until strTEMP Is Nothing

        tReader.Close()

        tbOUTPUT.Clear()

        For Each contentline In strContent

            strTEMP = CType(contentline, String)

            tbOUTPUT.AppendText(strTEMP + Environment.NewLine)

        Next

    End Sub


    'PRINT EVENT HANDLERS AND METHODS
    Private Sub prnBEGINPRINT(sender As Object, e As PrintEventArgs) Handles prnDOC.BeginPrint

        ' PrintPage consumes this copy page by page, so it is refilled from the text box before
        ' every pass: the preview's, and the print's after it.
        strCURRDATA = tbOUTPUT.Text

    End Sub

    Private Sub prnPRINTPAGE(sender As Object, e As PrintPageEventArgs) Handles prnDOC.PrintPage

        Dim charsOnPage As Integer

        Dim linesPerPage As Integer

        Dim sf As New StringFormat()

        Dim F As Font = tbOUTPUT.Font

        Dim rectPrintingArea As Rectangle = e.MarginBounds

        Dim rectPrintAtArea As New RectangleF(rectPrintingArea.Left, rectPrintingArea.Top, rectPrintingArea.Width, rectPrintingArea.Height)

        ' The measuring area is one font line shorter than the margins, which keeps a line of
        ' spare space at the foot of each page.
        Dim sizeMeasureArea As New SizeF(rectPrintingArea.Width, rectPrintingArea.Height - F.GetHeight(e.Graphics))

        sf.Trimming = StringTrimming.Word

        ' charsOnPage receives the number of characters that fit in the measuring area.
        e.Graphics.MeasureString(strCURRDATA, F, sizeMeasureArea, sf, charsOnPage, linesPerPage)

        Dim tB As String = strCURRDATA.Substring(0, charsOnPage)

        e.Graphics.DrawString(tB, F, Brushes.Black, rectPrintAtArea, sf)

        ' For example, 5000 characters with 1800 fitting leaves 3200 for the next page. Empty text
        ' fits with 0 characters and produces one blank page.
        If charsOnPage < strCURRDATA.Length Then
            strCURRDATA = strCURRDATA.Substring(charsOnPage)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

#End Region

End Class
