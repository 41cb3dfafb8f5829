<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class JobTests
    Implements IDisposable

    Private ReadOnly selector As New frmSelector

    Public Sub Dispose() Implements IDisposable.Dispose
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
End Class
