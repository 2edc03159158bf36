Imports Achill

Public Class StartTests
    Inherits Practice

    <Fact>
    Public Sub Program_OpensTheMainWindowAndCreatesSettings()
        ' Achill.exe as a user starts it: My.Application opens frmMain, whose Load creates the
        ' missing Settings.ini, reads it and sets the title.
        Directory.CreateDirectory(sDir & "/config/Achill")
        File.Copy(sDir & "/Achill.mdb", sDir & "/config/Achill/Achill.mdb")
        Dim psiStart As New ProcessStartInfo("mono", """" & sBin & "Achill.exe""") With {.UseShellExecute = False}
        psiStart.EnvironmentVariables("XDG_CONFIG_HOME") = sDir & "/config"
        Dim sWindows As String = ""

        Using prcAchill As Process = Process.Start(psiStart)
            ' Polls up to 40 times at 500 ms, about 20 seconds in all, listing every X window with
            ' xwininfo until one carries the expected title; the last listing stays in sWindows
            ' for the assertion.
            For iWait As Integer = 1 To 40
                Threading.Thread.Sleep(500)
                Dim psiList As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                sWindows = Process.Start(psiList).StandardOutput.ReadToEnd()
                If sWindows.Contains("""Achill Version 1.0.0""") Then Exit For
            Next
            ' The test does not close the program in any other way, so it is killed here if it is
            ' still running.
            If prcAchill.HasExited = False Then prcAchill.Kill()
        End Using

        Assert.Contains("""Achill Version 1.0.0""", sWindows)
        Assert.True(File.Exists(sDir & "/config/Achill/Settings.ini"))
    End Sub

    <Fact>
    Public Sub Start_ShowsPatientShownBodypartsAndModalityCaptions()
        Ini("Modality", "Modality3", "CT")
        Dim frm As frmMain = Nothing

        ' An empty result means startup raised no messages.
        Assert.Empty(StartMain(frm))

        Assert.Equal("ID: 12345", frm.lblID.Text)
        Assert.Equal("Name: Mustermann Max", frm.lblName.Text)
        Assert.Equal({"Becken", "Hand", "Knie"}, Bodyparts(frm.lvwBodyparts))
        ' Only Modality3 is configured, so only the third caption changes to CT, while the other
        ' three keep the captions shown here.
        Assert.Equal({"Scan", "Röntgen", "CT", "Modalität 4"}, {frm.rdbMod1.Text, frm.rdbMod2.Text, frm.rdbMod3.Text, frm.rdbMod4.Text})
        Assert.Equal("AB", frm.txtToken.Text)
        ' ToString(3) keeps only Major.Minor.Build, which is what the title shows.
        Assert.Equal("Achill Version " & Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString(3), frm.Text)
    End Sub

    <Fact>
    Public Sub Start_WithoutOrderOrTableShowsNotice()
        File.Delete(sDir & "/src/order.gdt")
        Assert.Equal({"GDT-File wurde nicht gefunden."}, StartMain())

        File.Delete(sDir & "/Achill.mdb")
        Dim frm As frmMain = Nothing
        ' With the database gone, startup returns exactly one message, which names the table, and
        ' the list stays empty.
        Assert.Contains("tblBodypart", StartMain(frm).Single())
        Assert.Empty(frm.lvwBodyparts.Items)
    End Sub

    <Fact>
    Public Sub Start_NetSourceFailsToMapIsLoggedAndPathIsUsedAsItIs()
        ' Drive letter Z cannot be mapped here, so the failure is logged under MapDrive, yet the
        ' order is still read from the unchanged source path, as the patient ID shows.
        Ini("General", "SourceNet", "True")
        Ini("General", "SourceNetChar", "Z")
        Dim frm As frmMain = Nothing

        Assert.Empty(StartMain(frm))

        Assert.Contains("MapDrive", Log())
        Assert.Equal("ID: 12345", frm.lblID.Text)
    End Sub

    <Fact>
    Public Sub Start_UnreadableOrderIsLogged()
        ' A lone "01" line is not a usable order, so startup shows the same not-found notice and
        ' also logs under frmMain_Load.
        File.WriteAllText(sDir & "/src/order.gdt", "01" & vbCrLf)

        Assert.Equal({"GDT-File wurde nicht gefunden."}, StartMain())
        Assert.Contains("frmMain_Load", Log())
    End Sub

End Class
