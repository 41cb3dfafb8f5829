''' <summary>
''' Drives the selector and report windows through xUnit tests by clicking their buttons in code.
''' Dialogs that would block a click are answered by timers from Answer, which must be started
''' before the click that opens the dialog and which stop themselves once they have clicked.
''' RunReport combines this with writing a temp input file, browsing to it and clicking Run, then
''' hands back the visible report window for checks. Printing is checked through the lpstat and
''' pdftotext command-line tools and a PDF folder in the user profile, with Lines normalising both
''' sides before comparing. Dispose disposes every open form so windows do not carry into the next
''' test.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own selector window, because xUnit builds a new instance of the class for
    ''' each test.
    ''' </summary>
    Private ReadOnly selector As New frmSelector

    ' Answers the next dialog that comes up: types the file name, if any, then clicks the button; the timer stops once it has.
    Private Shared Function Answer(button As String, Optional fileName As String = Nothing) As Timer
        ' The timer ticks on the UI message loop, so it keeps firing while a modal dialog is
        ' running inside a PerformClick call.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms
                    Dim target = dialog.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = button AndAlso b.Visible)
                    ' Report windows are passed over, so a report button with the same caption is
                    ' never clicked.
                    If target Is Nothing OrElse TypeOf dialog Is frmList Then Continue For
                    ' The timer is stopped before clicking, so a later tick cannot answer the same
                    ' dialog twice while the click is still being handled.
                    timer.Stop()
                    ' The file name goes into the first combo box whose text can be edited, which
                    ' is the name box.
                    If fileName IsNot Nothing Then dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                    target.PerformClick()
                    Exit For
                Next
            End Sub
        timer.Start()
        Return timer
    End Function

    ' Writes the input file, chooses it with Browse and clicks Run; returns the report window, if one opened.
    Private Function RunReport(ParamArray lines() As String) As frmList
        Dim input = Path.GetTempFileName()
        File.WriteAllLines(input, lines)
        selector.Show()
        ' The answering timer has to be started before Browse is clicked, because that click does
        ' not return until the dialog is closed.
        Answer("Open", input)
        selector.btnBrowse.PerformClick()
        Assert.Equal(input, selector.txtFilename.Text)
        selector.btnGo.PerformClick()
        Return Application.OpenForms.OfType(Of frmList)().FirstOrDefault(Function(f) f.Visible)
    End Function

    Private Shared Function Output(command As String, arguments As String) As String
        ' ReadToEnd returns only once the process closes its output.
        Return Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
    End Function

    ' The lines that carry text, with each run of blanks as one space.
    Private Shared Function Lines(text As IEnumerable(Of String)) As String()
        ' For example, a tab-tab-prefixed total line becomes "2 Records using the above source",
        ' matching the PDF text, where layout spacing differs.
        Return text.Select(Function(line) Regex.Replace(line, "\s+", " ").Trim()).Where(Function(line) line <> "").ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form collection is copied first, because disposing a form removes it from the
        ' collection being looped over.
        For Each open In Application.OpenForms.Cast(Of Form)().ToArray()
            open.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub StartShowsFileSelection()
        selector.Show()
        Assert.Equal("File Selection", selector.Text)
        Assert.Equal("Designed and Written" & vbNewLine & "by" & vbNewLine & "Dana Whitlock", selector.lblAuthor.Text)
        Assert.NotNull(selector.PictureBox1.Image)
        Assert.True(selector.chkDetail.Checked AndAlso selector.chkCount.Checked)
        Assert.False(selector.btnGo.Visible)
    End Sub

    <Fact>
    Public Sub RunListsEachSourceWithItsRecordsAndTotal()
        Dim list = RunReport("Media File Locations", "C:\skipped", "C:\Pictures\Holiday", "Picture Filename", "beach.jpg", "sunset.jpg", "",
                             "D:\Scans", "Picture Filename", "receipt.jpg", "old.jpg")
        Dim items = list.lstDetail.Items.Cast(Of String)().ToArray()
        Assert.StartsWith("Media Usage Summary Report" & vbTab & vbTab, items(0))
        ' The third tab-separated field of the title line must parse as a time no more than one
        ' minute old.
        Assert.InRange(Date.Parse(items(0).Split(vbTab)(2)), Date.Now.AddMinutes(-1), Date.Now)
        Assert.Equal({"------------------------------------------------", " ",
                      "C:\Pictures\Holiday", "beach.jpg", "sunset.jpg", vbTab & vbTab & "2 Records using the above source",
                      "D:\Scans", "receipt.jpg", "old.jpg", vbTab & vbTab & "2 Records using the above source"}, items.Skip(1))
    End Sub

    <Theory>
    <InlineData(False, True, "C:\A|" & vbTab & vbTab & "2 Records using the above source|D:\B|" & vbTab & vbTab & "1 Records using the above source")>
    <InlineData(True, False, "C:\A|r1|r2|D:\B|r3")>
    Public Sub ReportLeavesOutWhatIsNotTickedAndCountsARepeatedSourceOnce(details As Boolean, totals As Boolean, expected As String)
        selector.chkDetail.Checked = details
        selector.chkCount.Checked = totals
        ' Skip(3) below drops the title, the dash rule and the spacer line, so only the sources,
        ' records and totals are compared.
        Dim list = RunReport("Media File Locations", "", "C:\A", "r1", " ", "C:\A", "r2", "D:\B", "r3")
        Assert.Equal(expected.Split("|"c), list.lstDetail.Items.Cast(Of String)().Skip(3))
    End Sub

    <Fact>
    Public Sub WrongFirstLineOrEmptyFileOpensNoReport()
        Assert.Null(RunReport())
        Answer("Cancel")
        selector.btnBrowse.PerformClick()
        Assert.Equal("", selector.txtFilename.Text)
        Assert.False(selector.btnGo.Visible)
        ' This message timer must end up stopped, which shows a message with an OK button came up
        ' for the bad first line and was answered.
        Dim message = Answer("OK")
        Assert.Null(RunReport("Picture Filename", "C:\A", "r1"))
        Assert.False(message.Enabled)
        Assert.Equal("", selector.txtFilename.Text)
        Assert.False(selector.btnGo.Visible)
    End Sub

    <Fact>
    Public Sub SaveWritesEachLineInOrder()
        Dim list = RunReport("Media File Locations", "", "C:\A", "r1", "D:\B", "r2")
        ' A GUID name keeps the saved file from clashing with earlier runs.
        Dim saved = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Answer("Save", saved)
        Answer("OK")
        list.btnSave.PerformClick()
        Assert.Equal(list.lstDetail.Items.Cast(Of String)(), File.ReadAllLines(saved))
    End Sub

    ' Prints the list on the PDF printer; returns the text of each page, then what follows the last one.
    Private Shared Function Print(list As frmList) As String()
        ' CreateDirectory returns the existing folder unchanged if it is already there.
        Dim folder = Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")).FullName
        Dim before = Directory.GetFiles(folder)
        Answer("OK")
        list.btnPrint.PerformClick()
        ' The print queue is polled up to 60 times, 500 ms apart, so the wait stops once lpstat
        ' lists no jobs or after about 30 seconds.
        For tries = 1 To 60
            If Output("lpstat", "-o") = "" Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' Single throws unless exactly one new file appeared, so a missing or extra PDF fails the
        ' test.
        Dim printed = Directory.GetFiles(folder).Except(before).Single()
        ' pdftotext ends each page with a form feed, so a one-page PDF splits into two pieces.
        Return Output("pdftotext", "-layout """ & printed & """ -").Split(ChrW(12))
    End Function

    <Fact>
    Public Sub PrintPutsEachLineOnThePageAndCarriesOnWhenItIsFull()
        Dim list = RunReport("Media File Locations", "", "C:\Pictures", "beach.jpg", "D:\Scans", "receipt.jpg")
        Dim items = Lines(list.lstDetail.Items.Cast(Of String)())
        Dim pages = Print(list)
        ' Two pieces means the short report fitted on one page.
        Assert.Equal(2, pages.Length)
        Assert.Equal(items, Lines(pages(0).Split(vbLf)))
        list.Close()
        list = RunReport({"Media File Locations", "", "C:\Pictures"}.Concat(Enumerable.Range(1, 80).Select(Function(n) "scan" & n & ".jpg")).ToArray())
        items = Lines(list.lstDetail.Items.Cast(Of String)())
        pages = Print(list)
        Assert.Equal(3, pages.Length)
        Dim second = Lines(pages(1).Split(vbLf))
        ' The second page must hold exactly the last lines of the list, showing printing carried
        ' on where the first page filled.
        Assert.Equal(items.Skip(items.Length - second.Length), second)
    End Sub

    <Fact>
    Public Sub BackClosesTheReportAndCloseTheMainWindow()
        Dim list = RunReport("Media File Locations", "", "C:\A", "r1")
        list.btnClose.PerformClick()
        Assert.True(list.IsDisposed)
        selector.btnClose.PerformClick()
        Assert.True(selector.IsDisposed)
    End Sub
End Class
