Imports Achill

Public Class ViewTests
    Inherits Practice

    <Fact>
    Public Sub View_MovesOrderIntoViewFolderAndStartsTheViewer()
        Directory.CreateDirectory(sDir & "/view")
        ' The old log is removed, so the wait below only ends on the log written by this run.
        File.Delete(sBin & "Viewer.log")
        ' The path is given with backslashes, yet the file lands in sDir/view, while the viewer
        ' receives the path with its backslashes unchanged, as the expected log shows.
        Ini("View", "ViewPath", sDir & "\view")
        Ini("View", "Interpreter", "mono " & sBin & "Viewer.exe")
        Dim frm As frmMain = Nothing
        StartMain(frm)

        Assert.Empty(Answering(Sub() frm.btnView.PerformClick()))

        Assert.Equal({sDir & "/view/order.gdt"}, Directory.GetFiles(sDir & "/view"))
        Assert.Empty(Directory.GetFiles(sDir & "/src"))
        Assert.True(frm.IsDisposed)
        ' Waits up to 100 × 100 ms, about 10 seconds, for the viewer to write its log.
        For iWait As Integer = 1 To 100
            If File.Exists(sBin & "Viewer.log") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("-gdt " & sDir & "\view\order.gdt" & vbLf & "014300012345" & vbLf & "0193101Mustermann" & vbLf & "0123102Max" & vbLf, File.ReadAllText(sBin & "Viewer.log"))
    End Sub

    <Fact>
    Public Sub View_ChecksSourceAndViewPath()
        Dim frm As frmMain = Nothing
        StartMain(frm)
        Dim lstMessages As New List(Of String)

        ' The first click fails on the view path with no interpreter set either, and the third
        ' fails on the source although the interpreter is still missing, so both of these checks
        ' come before the interpreter check.
        lstMessages.AddRange(Answering(Sub() frm.btnView.PerformClick()))
        Directory.CreateDirectory(sDir & "/view")
        sViewPath = sDir & "\view"
        lstMessages.AddRange(Answering(Sub() frm.btnView.PerformClick()))
        sGDTSource = ""
        lstMessages.AddRange(Answering(Sub() frm.btnView.PerformClick()))

        Assert.Equal({"Bitte geben Sie einen Zielpfad an.", "Bitte geben Sie den Pfad zum Interpreter an.", "Bitte geben Sie einen Quellpfad an."}, lstMessages)
        Assert.True(File.Exists(sDir & "/src/order.gdt"))
    End Sub

End Class
