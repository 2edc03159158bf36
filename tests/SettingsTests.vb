Imports Achill

Public Class SettingsTests
    Inherits Practice

    ''' <summary>
    ''' StartMain fills this field ByRef, so later assertions look at the window the menu was opened
    ''' from.
    ''' </summary>
    Private frm As frmMain

    ''' <summary>Opens Einstellungen from the main window's menu; onForm answers the dialogs.</summary>
    Private Function Settings(ByVal onForm As Action(Of Form)) As List(Of String)
        StartMain(frm)
        ' onForm receives each modal form that is not a message box, beginning with the settings
        ' dialog.
        Return Answering(Sub() frm.EinstellungenToolStripMenuItem.PerformClick(), onForm)
    End Function

    <Fact>
    Public Sub Settings_OkSavesEveryKeyUpdatesTheMainWindowAndTheNextStartReadsThem()
        Dim sShown As String = Nothing

        Settings(Sub(frmDialog)
                     Dim frmOpt As frmOptions = frmDialog
                     sShown = frmOpt.txtTargetPath.Text
                     frmOpt.txtTargetPath.Text = sDir & "\dst2"
                     frmOpt.chkAccessionNumber.Checked = True
                     frmOpt.txtAccessionNumber.Text = "ACH"
                     frmOpt.chkOneGDT.Checked = True
                     frmOpt.chkTargetNet.Checked = True
                     frmOpt.txtTargetNet.Text = "Y"
                     frmOpt.txtUsernameTarget.Text = "praxis"
                     frmOpt.txtPasswordTarget.Text = "geheim"
                     frmOpt.txtViewPath.Text = sDir & "\view"
                     frmOpt.txtViewInterpreter.Text = "viewer"
                     frmOpt.txtCommentField.Text = "6220"
                     frmOpt.CheckBoxParis.Checked = True
                     frmOpt.TextBoxIP.Text = "127.0.0.1"
                     frmOpt.TextBoxPort.Text = "4711"
                     frmOpt.txtMod3.Text = "CT"
                     frmOpt.chkMod3.Checked = True
                     ' The test sets every field on one dialog, so one OK checks that each key
                     ' makes the round trip.
                     frmOpt.btnOK.PerformClick()
                 End Sub)

        ' The dialog first shows the target path the constructor wrote to Settings.ini.
        Assert.Equal(sDir & "\dst", sShown)
        Assert.Equal("CT", frm.rdbMod3.Text)
        ' The file must not hold the password as typed, yet sPasswordTarget below holds it in
        ' plain text.
        Assert.DoesNotContain("geheim", File.ReadAllText(sDir & "/Settings.ini"))
        Dim oRunning As Object() = {sGDTTarget, bAcc, sAccNum, bOneGDT, bTargetNet, sTargetNet, sUsernameTarget, sPasswordTarget, sViewPath, sViewInterpreter, sCommentField, isParis, parisIP, parisPort, sMod3, bMod3}
        Assert.Equal(New Object() {sDir & "\dst2", True, "ACH", True, True, "Y", "praxis", "geheim", sDir & "\view", "viewer", "6220", True, "127.0.0.1", "4711", "CT", True}, oRunning)

        ' A new frmMain reads Settings.ini again, so matching globals show that every key was
        ' saved and read back, including the password through decryption.
        StartMain(frm)
        Assert.Equal(oRunning, New Object() {sGDTTarget, bAcc, sAccNum, bOneGDT, bTargetNet, sTargetNet, sUsernameTarget, sPasswordTarget, sViewPath, sViewInterpreter, sCommentField, isParis, parisIP, parisPort, sMod3, bMod3})
        Assert.Equal("CT", frm.rdbMod3.Text)
    End Sub

    <Fact>
    Public Sub Settings_OkChecksAccessionNumberAndDriveLettersFirst()
        Dim bStaysOpen As Boolean

        Dim lstMessages As List(Of String) = Settings(Sub(frmDialog)
                                                          Dim frmOpt As frmOptions = frmDialog
                                                          frmOpt.chkAccessionNumber.Checked = True
                                                          frmOpt.chkSourceNet.Checked = True
                                                          frmOpt.chkTargetNet.Checked = True
                                                          ' Each OK fails on one check, in this order:
                                                          ' accession number, source drive letter, target
                                                          ' drive letter. Each failure shows one message and
                                                          ' then stops.
                                                          frmOpt.btnOK.PerformClick()
                                                          frmOpt.txtAccessionNumber.Text = "ACH"
                                                          frmOpt.btnOK.PerformClick()
                                                          frmOpt.txtSourceNet.Text = "Z"
                                                          frmOpt.btnOK.PerformClick()
                                                          ' A failed OK leaves the dialog open.
                                                          bStaysOpen = frmOpt.Visible
                                                          frmOpt.btnCancel.PerformClick()
                                                      End Sub)

        Assert.Equal({"Bitte geben Sie eine Accession Number ein.", "Bitte geben Sie einen Laufwerksbuchsatben ein.", "Bitte geben Sie einen Laufweksbuchstaben ein."}, lstMessages)
        Assert.True(bStaysOpen)
        ' Nothing was saved, because no OK passed its checks.
        Assert.Equal("(fehlt)", IniValue("General", "Acc"))
    End Sub

    <Fact>
    Public Sub Settings_TicksSwitchTheirFieldsAndCancelKeepsEverything()
        Dim bSwitched As New List(Of Boolean)

        Settings(Sub(frmDialog)
                     Dim frmOpt As frmOptions = frmDialog
                     ' Before any tick, both network fields are disabled.
                     bSwitched.AddRange({frmOpt.txtSourceNet.Enabled, frmOpt.txtPasswordTarget.Enabled})
                     frmOpt.chkSourceNet.Checked = True
                     frmOpt.chkAccessionNumber.Checked = True
                     frmOpt.chkOneGDT.Checked = True
                     ' With Konica chosen, the OneGDT box is disabled and its tick cleared, even
                     ' though it was just set.
                     frmOpt.rdbKonica.Checked = True
                     bSwitched.AddRange({frmOpt.txtSourceNet.Enabled, frmOpt.txtPasswordSource.Enabled, frmOpt.txtAccessionNumber.Enabled, frmOpt.chkOneGDT.Enabled, frmOpt.chkOneGDT.Checked})
                     frmOpt.chkAccessionNumber.Checked = False
                     ' With DR Factory chosen, the OneGDT box is enabled again, and unticking the
                     ' accession number disables its text box.
                     frmOpt.rdbDRFactory.Checked = True
                     bSwitched.AddRange({frmOpt.txtAccessionNumber.Enabled, frmOpt.chkOneGDT.Enabled})
                     frmOpt.txtMod1.Text = "CT"
                     frmOpt.btnCancel.PerformClick()
                 End Sub)

        Assert.Equal({False, False, True, True, True, False, False, False, True}, bSwitched)
        ' Cancel discards the edits: the label, bAcc and Settings.ini stay as they were.
        Assert.Equal("Scan", frm.rdbMod1.Text)
        Assert.False(bAcc)
        Assert.Equal("(fehlt)", IniValue("Modality", "Modality1"))
    End Sub

    <Fact>
    Public Sub Bodyparts_LoginThenTheChoiceSetsWhatTheMainWindowShows()
        ' The login compares the typed text against this value.
        Ini("General", "Password", "geheim")
        Dim lstOpened As New List(Of String)
        Dim lstTicks As New List(Of String)

        Dim lstMessages As List(Of String) = Settings(Sub(frmDialog)
                                                          lstOpened.Add(frmDialog.Name)
                                                          If TypeOf frmDialog Is frmOptions Then
                                                              ' The button opens the login modally, so this call
                                                              ' returns only after the login and the choice have
                                                              ' been answered. Cancel then closes the options
                                                              ' dialog without saving.
                                                              CType(frmDialog, frmOptions).btnSelectBodyparts.PerformClick()
                                                              CType(frmDialog, frmOptions).btnCancel.PerformClick()
                                                          ElseIf TypeOf frmDialog Is frmLogin Then
                                                              Dim frmLog As frmLogin = frmDialog
                                                              frmLog.txtPassword.Text = "falsch"
                                                              frmLog.btnOK.PerformClick()
                                                              ' A wrong password shows a message and leaves the
                                                              ' login visible.
                                                              lstOpened.Add("Login offen: " & frmLog.Visible)
                                                              frmLog.txtPassword.Text = "geheim"
                                                              ' The right password hides the login and opens
                                                              ' frmBodyparts modally, so this call returns after
                                                              ' the choice closes.
                                                              frmLog.btnOK.PerformClick()
                                                          Else
                                                              Dim frmChoice As frmBodyparts = frmDialog
                                                              For Each lvwItem As ListViewItem In frmChoice.lvwBodyparts.Items
                                                                  lstTicks.Add(lvwItem.Text & "=" & lvwItem.Checked)
                                                              Next
                                                              ' Items come in name order: Becken, Hand, Knie,
                                                              ' Schädel. So this unticks Knie and ticks Schädel.
                                                              frmChoice.lvwBodyparts.Items(2).Checked = False
                                                              frmChoice.lvwBodyparts.Items(3).Checked = True
                                                              frmChoice.btnOK.PerformClick()
                                                          End If
                                                      End Sub)

        Assert.Equal({"Das Passwort ist falsch."}, lstMessages)
        Assert.Equal({"frmOptions", "frmLogin", "Login offen: True", "frmBodyparts"}, lstOpened)
        Assert.Equal({"Becken=True", "Hand=True", "Knie=True", "Schädel=False"}, lstTicks)
        StartMain(frm)
        ' The new main window reads f_Show again and lists the parts that are now ticked.
        Assert.Equal({"Becken", "Hand", "Schädel"}, Bodyparts(frm.lvwBodyparts))
    End Sub

End Class
