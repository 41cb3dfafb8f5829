''' <summary>
''' Builds a media usage summary from a text file that the user picks with the open-file dialog.
''' Browse stores the path in the dialog and shows Go only when a file was chosen; Go then runs
''' Runit, which reads the dialog's FileName rather than the text box. Runit checks for a fixed
''' header line and treats each line containing ":\" as a source heading, with the lines below it as
''' its records. When the checkboxes are ticked, it counts the records or lists them, writing both
''' to the local list and to a new frmList window.
''' </summary>
Public Class frmSelector

    Private Sub frmSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblAuthor.Text = "Designed and Written" & vbNewLine & "by" & vbNewLine & "Dana Whitlock"
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Clearing the name keeps an earlier choice from being offered again as the default.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Select Input File"
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtFilename.Text = OpenFileDialog1.FileName
            btnGo.Visible = True
        Else
            txtFilename.Text = ""
            btnGo.Visible = False
        End If

    End Sub

    Private Sub Runit()
        Dim oList As frmList
        Dim oReader As System.IO.StreamReader
        Dim sLine As String
        Dim iCount As Integer = 0
        Dim sSource As String = ""

        oReader = New System.IO.StreamReader(OpenFileDialog1.FileName)
        sLine = oReader.ReadLine
        frmList.Select()
        oList = New frmList
        ' An empty file just returns without a message, and no report window is opened.
        If sLine = Nothing Then
            oReader.Close()
            Exit Sub
        End If
        ' The header must match exactly, including case and spacing.
        If sLine <> "Media File Locations" Then
            MsgBox("Invalid input file Type" & vbNewLine & vbNewLine & "Please re-enter", MsgBoxStyle.Critical)
            btnGo.Visible = False
            txtFilename.Text = ""
            oReader.Close()
            Exit Sub
        End If

        oList.lstDetail.Items.Add("Media Usage Summary Report" & vbTab & vbTab & Date.Now.ToString("F"))
        oList.lstDetail.Items.Add("------------------------------------------------")
        oList.lstDetail.Items.Add(" ")
        lstBox.Items.Add("Media Usage Summary Report")
        lstBox.Items.Add("------------------------------------------------")
        sLine = oReader.ReadLine
        Do While sLine IsNot Nothing
            sLine = oReader.ReadLine
            ' For a String, "= Nothing" is also true for an empty line. Continue Do goes back to
            ' the loop test, so it skips blank lines and ends the loop at end of file.
            If sLine = Nothing OrElse sLine = " " Then Continue Do
            If InStr(sLine, "Picture Filename") Then Continue Do
            ' A heading that repeats the current source is ignored. With headings A, A, B, the
            ' second A is skipped and A's count runs on until B appears.
            If InStr(sLine, ":\") Then
                If sSource = "" Then
                    sSource = sLine
                    lstBox.Items.Add(sLine)
                    oList.lstDetail.Items.Add(sLine)
                    Continue Do
                End If
                If sSource = sLine Then
                    Continue Do
                Else
                    ' The count belongs to the previous source, so it is written after that
                    ' source's records and before the new heading.
                    If chkCount.Checked Then
                        oList.lstDetail.Items.Add(vbTab & vbTab & iCount & " Records using the above source")
                    End If
                    iCount = 0
                    sSource = sLine
                    lstBox.Items.Add(sLine)
                    oList.lstDetail.Items.Add(sLine)
                    Continue Do
                End If
            Else
                If chkCount.Checked Then iCount = iCount + 1
                If chkDetail.Checked Then
                    lstBox.Items.Add(sLine)
                    oList.lstDetail.Items.Add(sLine)
                End If
            End If
        Loop
        oReader.Close()
        ' The last source has no following heading to trigger its count, so it is written here.
        ' The check on sSource stops a count line from appearing when the file had no headings.
        If chkCount.Checked AndAlso sSource <> "" Then
            oList.lstDetail.Items.Add(vbTab & vbTab & iCount & " Records using the above source")
        End If
        oList.Show()

    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Runit()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
