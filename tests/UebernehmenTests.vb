Imports System.Net
Imports System.Net.Sockets
Imports Achill

Public Class UebernehmenTests
    Inherits Practice

    ''' <summary>
    ''' Kept as a field so tests can inspect the form, for example IsDisposed, after Uebernehmen has
    ''' run.
    ''' </summary>
    Private frm As frmMain

    ''' <summary>Starts the main window, adds the body parts, types a comment and clicks Übernehmen.</summary>
    Private Function Uebernehmen(ParamArray sBodyparts() As String) As List(Of String)
        StartMain(frm)
        For Each sBodypart As String In sBodyparts
            DoubleClick(frm.lvwBodyparts, sBodypart)
        Next
        frm.txtComment.Text = "Bitte prüfen"
        ' Returns whatever Answering collects for the click; the other tests compare these entries
        ' with message texts.
        Return Answering(Sub() frm.btnOK.PerformClick())
    End Function

    ''' <summary>
    ''' Each expected line is a three-digit length, a four-digit field id, the content and CRLF, and
    ''' the length counts all of them: "Knie" gives 4+9=13, so "0135015Knie", and "Bitte prüfen" has
    ''' 12 characters, hence the fixed 021.
    ''' </summary>
    Private Function Result(ByVal sFactoryLine As String, ByVal sBodypart As String, Optional ByVal sCommentField As String = "6227") As String
        Return sOrder & "0168402Röntgen" & vbCrLf & sFactoryLine & vbCrLf & (Len(sBodypart) + 9).ToString("000") & "6227" & sBodypart & vbCrLf & (Len(sBodypart) + 9).ToString("000") & "5015" & sBodypart & vbCrLf &
            "021" & sCommentField & "Bitte prüfen" & vbCrLf & "0118315AB" & vbCrLf
    End Function

    <Fact>
    Public Sub Uebernehmen_WritesOneFilePerBodypartDeletesOrderAndCloses()
        Assert.Empty(Uebernehmen("Knie", "Hand"))

        ' Both sides are sorted, so the check does not depend on the order in which Results lists
        ' the files.
        Assert.Equal({Result("0118750F1", "Knie"), Result("0118750F2", "Hand")}.OrderBy(Function(s) s), Results().OrderBy(Function(s) s))
        Assert.False(File.Exists(sDir & "/src/order.gdt"))
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Uebernehmen_KonicaWritesAbbreviationAndCommentGoesUnderItsField()
        Ini("General", "Konica", "True")
        Ini("General", "CommentField", "6220")

        Uebernehmen("Knie")

        ' With Konica on, the line before the body part becomes "0118751KN" instead of
        ' "0118750F1", and the comment uses the configured field 6220.
        Assert.Equal({Result("0118751KN", "Knie", "6220")}, Results())
    End Sub

    <Fact>
    Public Sub Uebernehmen_OneGDTJoinsAllBodypartsInOneFile()
        Ini("General", "OneGDT", "True")

        Uebernehmen("Knie", "Hand")

        ' "F1|F2" has 5 characters, giving 014, and "Knie, Hand" has 10, giving 019 through Len.
        Assert.Equal({Result("0148750F1|F2", "Knie, Hand")}, Results())
    End Sub

    <Fact>
    Public Sub Uebernehmen_AccessionNumberCountsOnInAccNumDat()
        Ini("General", "Acc", "True")
        Ini("General", "AccessionNumber", "ACH")

        Uebernehmen("Knie", "Hand")

        Dim sResults As String() = Results()
        ' Numbers are padded to seven digits after the ACH prefix and count 1 and 2 across the two
        ' files, and AccNum.dat ends holding the last one issued.
        Assert.Contains(sResults, Function(s) s.Contains("0135015Knie" & vbCrLf & "0194100ACH0000001" & vbCrLf))
        Assert.Contains(sResults, Function(s) s.Contains("0135015Hand" & vbCrLf & "0194100ACH0000002" & vbCrLf))
        Assert.Equal("0000002", File.ReadAllText(sDir & "/AccNum.dat"))
    End Sub

    <Fact>
    Public Sub Uebernehmen_ChecksSourceTargetAndToken()
        StartMain(frm)
        DoubleClick(frm.lvwBodyparts, "Knie")
        Dim lstMessages As New List(Of String)

        ' The second click still has an empty token but reports only the target, and the third
        ' reports only the source, so the checks run source, then target, then token, and each
        ' click stops at the first failure.
        frm.txtToken.Text = ""
        lstMessages.AddRange(Answering(Sub() frm.btnOK.PerformClick()))
        sGDTTarget = ""
        lstMessages.AddRange(Answering(Sub() frm.btnOK.PerformClick()))
        sGDTSource = ""
        lstMessages.AddRange(Answering(Sub() frm.btnOK.PerformClick()))

        Assert.Equal({"Bitte geben Sie einen Kürzel an.", "Bitte geben Sie einen Zielpfad an.", "Bitte geben Sie einen Quellpfad an."}, lstMessages)
        Assert.Empty(Results())
        ' None of the three clicks wrote a file, and the order stays in place.
        Assert.True(File.Exists(sDir & "/src/order.gdt"))
    End Sub

    Private Function ParisOn() As Integer
        ' Binding port 0 lets the OS choose a free loopback port, which is read and then released
        ' so the server can take it.
        Dim tcpFree As New TcpListener(IPAddress.Loopback, 0)
        tcpFree.Start()
        Dim iPort As Integer = CType(tcpFree.LocalEndpoint, IPEndPoint).Port
        tcpFree.Stop()
        Ini("Paris", "UseParis", "True")
        Ini("Paris", "IP", "127.0.0.1")
        Ini("Paris", "Port", iPort)
        Return iPort
    End Function

    <Fact>
    Public Sub Paris_SendsEachFileToTheServer()
        Dim psiServer As New ProcessStartInfo("mono", """" & sBin & "ParisServer.exe"" " & ParisOn()) With {.UseShellExecute = False, .RedirectStandardOutput = True}

        Using prcServer As Process = Process.Start(psiServer)
            ' One output line is read before clicking, so the click does not start before the
            ' server has written to its output.
            prcServer.StandardOutput.ReadLine()
            Try
                Assert.Empty(Uebernehmen("Knie", "Hand"))
            Finally
                ' The kill sits in Finally, so the server stops even when the assertion throws.
                prcServer.Kill()
            End Try
        End Using

        Assert.Equal({Result("0118750F1", "Knie"), Result("0118750F2", "Hand")}.OrderBy(Function(s) s), Results().OrderBy(Function(s) s))
        ' After the sends, the source folder is empty, so the order was deleted.
        Assert.Empty(Directory.GetFiles(sDir & "/src"))
    End Sub

    <Fact>
    Public Sub Paris_StoppedServerIsLoggedAndOrderStays()
        ' A port is configured but no server is started, so the send fails: the failure is logged
        ' under btnOK_Click, no file is written, the order stays and the form remains open.
        ParisOn()

        Assert.Empty(Uebernehmen("Knie"))

        Assert.Contains("btnOK_Click", Log())
        Assert.Equal({sDir & "/src/order.gdt"}, Directory.GetFiles(sDir & "/src"))
        Assert.Empty(Results())
        Assert.False(frm.IsDisposed)
    End Sub

End Class
