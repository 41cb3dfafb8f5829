''' <summary>
''' Shows lines in lstDetail and lets the user save them to a text file or print them.
''' btnPrint_Click resets iNextRow and starts PrintDocument1; its PrintPage handler then fills one
''' page at a time from iNextRow and records where the next page begins. document_PrintPage draws
''' every item on a single page for docToPrint.
''' </summary>
Friend Class frmList
    Private iNextRow As Long ' The list row that the next printed page starts with.

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveFileDialog1.Title = "Specify Save Filename"
        SaveFileDialog1.Filter = "Text File (*,txt)|*.txt"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.CreatePrompt = True
        ' Save the list items.
        If SaveFileDialog1.ShowDialog <> DialogResult.Cancel Then
            Dim i As Long
            ' The file is opened only when the dialog is not cancelled; each item is written as
            ' one line through ToString.
            Dim outFile As New System.IO.StreamWriter(SaveFileDialog1.FileName)
            For i = 0 To lstDetail.Items.Count - 1
                outFile.WriteLine(lstDetail.Items(CInt(i)).ToString)
            Next
            outFile.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub document_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles docToPrint.PrintPage

        Dim printFont As System.Drawing.Font = New Font("Arial", 15, FontStyle.Regular)
        Dim bodyText As String
        Dim yindex As Integer = 40
        ' Rows start at 40 and step down by 40 units, with no page break.
        For Each bodyText In lstDetail.Items
            e.Graphics.DrawString(bodyText, printFont, Brushes.Black, 25, yindex)
            yindex = yindex + 40
        Next

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim row As Integer
        Dim bodyText As String
        Dim i As Long
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim linesPerPage As Single = 0.0
        Dim yPos As Single = 0.0

        row = 0
        i = 0
        Dim printFont As New Font("Arial", 15, FontStyle.Regular, GraphicsUnit.Pixel)
        linesPerPage = e.MarginBounds.Height / printFont.GetHeight(e.Graphics)
        ' Starting at iNextRow resumes right after the last row printed on the previous page.
        For i = iNextRow To lstDetail.Items.Count - 1
            If row + 1 > linesPerPage Then Exit For
            bodyText = lstDetail.Items(CInt(i))
            yPos = topMargin + (row * printFont.GetHeight(e.Graphics))
            e.Graphics.DrawString(bodyText, printFont, Brushes.Black, leftMargin, yPos, New System.Drawing.StringFormat)
            row = row + 1
        Next i
        ' A row that would pass the bottom margin stops the page; the next page starts with it.
        e.HasMorePages = i <> lstDetail.Items.Count
        ' After the loop runs to its end, i equals Items.Count, so HasMorePages is false, and an
        ' empty list ends at once.
        iNextRow = i
        printFont.Dispose()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        With PrintDialog1
            .Document = PrintDocument1
            .PrinterSettings = PrintDocument1.PrinterSettings
            .AllowSomePages = True
            ' Call ShowDialog.
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                PrintDocument1.PrinterSettings = .PrinterSettings
                ' Without this reset, a second print job would start where the last one stopped.
                iNextRow = 0
                PrintDocument1.Print()
            End If
        End With
    End Sub


End Class
