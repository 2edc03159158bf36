''' <summary>
''' Loads the program's shared settings variables into the form's controls and, on OK, checks the
''' entries, writes every value to Settings.ini under sAppData, copies them back into the shared
''' variables and renames frmMain's six modality buttons. The CheckedChanged handlers keep dependent
''' controls enabled or disabled in step with their check box or radio button, and the load routine
''' repeats that logic for the starting state. Cancel only closes the form, so neither the ini file
''' nor the shared variables change unless OK passes its checks. Folder and file pickers just fill
''' the matching text boxes.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Discards all edits: shared variables and Settings.ini are written only in btnOK_Click, so
    ''' closing here leaves both as they were.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' Shows frmLogin through its default instance as a modal dialog, so the options form waits
    ''' until that dialog closes.
    ''' </summary>
    Private Sub btnSelectBodyparts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectBodyparts.Click

        frmLogin.ShowDialog()

    End Sub


    ''' <summary>
    ''' The accession number box is editable only while its check box is ticked; btnOK_Click rejects
    ''' a ticked box with an empty number.
    ''' </summary>
    Private Sub chkAccessionNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAccessionNumber.CheckedChanged
        
        If chkAccessionNumber.Checked = True Then
            txtAccessionNumber.Enabled = True
        Else
            txtAccessionNumber.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Choosing Konica clears and locks the single-GDT option. Deselecting Konica does nothing
    ''' here, so the option stays cleared until the user ticks it again after DR-Factory's handler
    ''' re-enables it.
    ''' </summary>
    Private Sub rdbKonica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbKonica.CheckedChanged

        If rdbKonica.Checked = True Then
            chkOneGDT.Checked = False
            chkOneGDT.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Only re-enables the single-GDT option; it does not restore a previous tick that the Konica
    ''' handler cleared.
    ''' </summary>
    Private Sub rdbDRFactory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbDRFactory.CheckedChanged

        If rdbDRFactory.Checked = True Then
            chkOneGDT.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Copies every shared setting into its control. Setting Checked raises CheckedChanged only
    ''' when the value actually changes, so the enable rules are also applied explicitly further
    ''' down.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        txtSuffix.Text = sSuffix
        txtSourcePath.Text = sGDTSource
        txtTargetPath.Text = sGDTTarget
        chkAccessionNumber.Checked = bAcc
        txtAccessionNumber.Text = sAccNum
        rdbKonica.Checked = bKonica
        rdbDRFactory.Checked = bDRFactory
        ' Runs after rdbKonica.Checked, so if the Konica handler cleared this box, the stored
        ' bOneGDT value is put back here; the block below then locks it.
        chkOneGDT.Checked = bOneGDT

        chkSourceNet.Checked = bSourceNet
        chkTargetNet.Checked = bTargetNet
        txtSourceNet.Text = sSourceNet
        txtTargetNet.Text = sTargetNet

        txtUsernameSource.Text = sUsernameSource
        txtPasswordSource.Text = sPasswordSource
        txtUsernameTarget.Text = sUsernameTarget
        txtPasswordTarget.Text = sPasswordTarget

        txtViewPath.Text = sViewPath
        txtViewInterpreter.Text = sViewInterpreter

        txtCommentField.Text = sCommentField

        ' Modality
        txtMod1.Text = sMod1
        txtMod2.Text = sMod2
        txtMod3.Text = sMod3
        txtMod4.Text = sMod4
        txtMod5.Text = sMod5
        txtMod6.Text = sMod6
        chkMod1.Checked = bMod1
        chkMod2.Checked = bMod2
        chkMod3.Checked = bMod3
        chkMod4.Checked = bMod4
        chkMod5.Checked = bMod5
        chkMod6.Checked = bMod6

        ' Locks the single-GDT option for Konica even when rdbKonica was already checked and its
        ' handler never fired.
        If bKonica = True Then
            chkOneGDT.Enabled = False
        End If

        ' If the check box was already unchecked, no CheckedChanged event fires, so the network
        ' fields are disabled directly here; the target block below does the same.
        If chkSourceNet.Checked = False Then
            txtSourceNet.Enabled = False
            txtUsernameSource.Enabled = False
            txtPasswordSource.Enabled = False
        End If

        If chkTargetNet.Checked = False Then
            txtTargetNet.Enabled = False
            txtUsernameTarget.Enabled = False
            txtPasswordTarget.Enabled = False
        End If

        ' Paris
        CheckBoxParis.Checked = isParis
        TextBoxIP.Text = parisIP
        TextBoxPort.Text = parisPort

    End Sub


    ''' <summary>
    ''' Checks run in order and stop at the first failure: a message is shown, the form stays open
    ''' and nothing is written. For example, a ticked accession check box with an empty number shows
    ''' the first message even if a drive letter is also missing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If chkAccessionNumber.Checked = True And Len(txtAccessionNumber.Text.ToString) = 0 Then

            MessageBox.Show("Bitte geben Sie eine Accession Number ein.")

        ElseIf chkSourceNet.Checked = True And Len(txtSourceNet.Text.ToString) = 0 Then

            MessageBox.Show("Bitte geben Sie einen Laufwerksbuchsatben ein.")

        ElseIf chkTargetNet.Checked = True And Len(txtTargetNet.Text.ToString) = 0 Then

            MessageBox.Show("Bitte geben Sie einen Laufweksbuchstaben ein.")

        Else

        ' Each value goes to its own section and key; booleans are stored through ToString, so
        ' they appear as "True" or "False".
        IniSchreiben(sAppData & "\Settings.ini", "General", "Suffix", txtSuffix.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "GDTSourcePath", txtSourcePath.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "GDTTargetPath", txtTargetPath.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "Acc", chkAccessionNumber.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "AccessionNumber", txtAccessionNumber.Text.ToString)

        IniSchreiben(sAppData & "\Settings.ini", "General", "Konica", rdbKonica.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "DR-Factory", rdbDRFactory.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "OneGDT", chkOneGDT.Checked.ToString)

        IniSchreiben(sAppData & "\Settings.ini", "General", "SourceNet", chkSourceNet.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "SourceNetChar", txtSourceNet.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "TargetNet", chkTargetNet.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "TargetNetChar", txtTargetNet.Text.ToString)

        ' Only the usernames are written here; the passwords are handled separately below because
        ' they are protected before storage.
        IniSchreiben(sAppData & "\Settings.ini", "General", "UsernameSource", txtUsernameSource.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "General", "UsernameTarget", txtUsernameTarget.Text.ToString)

        IniSchreiben(sAppData & "\Settings.ini", "View", "ViewPath", txtViewPath.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "View", "Interpreter", txtViewInterpreter.Text.ToString)

        IniSchreiben(sAppData & "\Settings.ini", "General", "CommentField", txtCommentField.Text.ToString)

        ' Paris
        IniSchreiben(sAppData & "\Settings.ini", "Paris", "UseParis", CheckBoxParis.Checked.ToString)
        ' IP and port are stored exactly as typed, with no format or range check.
        IniSchreiben(sAppData & "\Settings.ini", "Paris", "IP", TextBoxIP.Text)
        IniSchreiben(sAppData & "\Settings.ini", "Paris", "Port", TextBoxPort.Text)

        ' An empty password is passed as Nothing instead of the box text; any other is stored
        ' protected, not as plain text.
        If Len(txtPasswordSource.Text.ToString) = 0 Then
            IniSchreiben(sAppData & "\Settings.ini", "General", "PasswordSource", Nothing)
        Else
            IniSchreiben(sAppData & "\Settings.ini", "General", "PasswordSource", Verschluesseln(txtPasswordSource.Text.ToString))
        End If

        If Len(txtPasswordTarget.Text.ToString) = 0 Then
            IniSchreiben(sAppData & "\Settings.ini", "General", "PasswordTarget", Nothing)
        Else
            IniSchreiben(sAppData & "\Settings.ini", "General", "PasswordTarget", Verschluesseln(txtPasswordTarget.Text.ToString))
        End If
        
        ' Modality
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "Modality1", txtMod1.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "Modality2", txtMod2.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "Modality3", txtMod3.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "Modality4", txtMod4.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "Modality5", txtMod5.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "Modality6", txtMod6.Text.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts1", chkMod1.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts2", chkMod2.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts3", chkMod3.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts4", chkMod4.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts5", chkMod5.Checked.ToString)
        IniSchreiben(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts6", chkMod6.Checked.ToString)


        ' Public Werte initialisieren

        sSuffix = txtSuffix.Text.ToString
        sGDTSource = txtSourcePath.Text.ToString
        sGDTTarget = txtTargetPath.Text.ToString
        bAcc = chkAccessionNumber.Checked
        sAccNum = txtAccessionNumber.Text.ToString
        bKonica = rdbKonica.Checked
        bDRFactory = rdbDRFactory.Checked
        bOneGDT = chkOneGDT.Checked

        bSourceNet = chkSourceNet.Checked
        bTargetNet = chkTargetNet.Checked
        sSourceNet = txtSourceNet.Text.ToString
        sTargetNet = txtTargetNet.Text.ToString

        sUsernameSource = txtUsernameSource.Text.ToString
        sPasswordSource = txtPasswordSource.Text.ToString
        sUsernameTarget = txtUsernameTarget.Text.ToString
        sPasswordTarget = txtPasswordTarget.Text.ToString

        sViewPath = txtViewPath.Text.ToString
        sViewInterpreter = txtViewInterpreter.Text.ToString

        sCommentField = txtCommentField.Text.ToString

        ' Modality
        sMod1 = txtMod1.Text.ToString
        sMod2 = txtMod2.Text.ToString
        sMod3 = txtMod3.Text.ToString
        sMod4 = txtMod4.Text.ToString
        sMod5 = txtMod5.Text.ToString
        sMod6 = txtMod6.Text.ToString
        bMod1 = chkMod1.Checked
        bMod2 = chkMod2.Checked
        bMod3 = chkMod3.Checked
        bMod4 = chkMod4.Checked
        bMod5 = chkMod5.Checked
        bMod6 = chkMod6.Checked

        ' Öffnungsbuttons anpassen
        frmMain.rdbMod1.Text = txtMod1.Text.ToString
        frmMain.rdbMod2.Text = txtMod2.Text.ToString
        frmMain.rdbMod3.Text = txtMod3.Text.ToString
        frmMain.rdbMod4.Text = txtMod4.Text.ToString
        frmMain.rdbMod5.Text = txtMod5.Text.ToString
        frmMain.rdbMod6.Text = txtMod6.Text.ToString

        ' Paris
        parisIP = TextBoxIP.Text
        parisPort = TextBoxPort.Text
        isParis = CheckBoxParis.Checked


        ' Reached only when every check passed; on a failed check the form stays open with the
        ' user's edits.
        Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' fbdGDT is shared by all three folder buttons, so its description is set before each use.
    ''' Canceling the dialog leaves the path box unchanged.
    ''' </summary>
    Private Sub btnTargetPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetPath.Click

        fbdGDT.Description = "Wählen Sie einen Zielordner aus."

        If fbdGDT.ShowDialog() = Windows.Forms.DialogResult.OK Then

            txtTargetPath.Text = fbdGDT.SelectedPath.ToString

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the target picker, filling the source path box instead.
    ''' </summary>
    Private Sub btnSourcePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSourcePath.Click

        fbdGDT.Description = "Wählen Sie einen Quellordner aus."

        If fbdGDT.ShowDialog() = Windows.Forms.DialogResult.OK Then

            txtSourcePath.Text = fbdGDT.SelectedPath.ToString

        End If

    End Sub

   
    ''' <summary>
    ''' The drive letter, username and password fields are enabled or disabled together. btnOK_Click
    ''' checks only that the drive letter is filled in when this box is ticked.
    ''' </summary>
    Private Sub chkSourceNet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSourceNet.CheckedChanged
        
        If chkSourceNet.Checked = True Then

            txtSourceNet.Enabled = True
            txtUsernameSource.Enabled = True
            txtPasswordSource.Enabled = True

        Else

            txtSourceNet.Enabled = False
            txtUsernameSource.Enabled = False
            txtPasswordSource.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the source handler for the target drive letter and credentials.
    ''' </summary>
    Private Sub chkTargetNet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTargetNet.CheckedChanged
        

        If chkTargetNet.Checked = True Then

            txtTargetNet.Enabled = True
            txtUsernameTarget.Enabled = True
            txtPasswordTarget.Enabled = True

        Else

            txtTargetNet.Enabled = False
            txtUsernameTarget.Enabled = False
            txtPasswordTarget.Enabled = False


        End If


    End Sub


    ''' <summary>
    ''' Reuses fbdGDT with the source-folder description and writes the chosen folder into the view
    ''' path box.
    ''' </summary>
    Private Sub btnViewPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPath.Click
        
        fbdGDT.Description = "Wählen Sie einen Quellordner aus."

        If fbdGDT.ShowDialog() = Windows.Forms.DialogResult.OK Then

            txtViewPath.Text = fbdGDT.SelectedPath.ToString


        End If

    End Sub


    ''' <summary>
    ''' FilterIndex is 1-based, so 1 selects the first filter pair (*.exe). The user can still
    ''' switch to all files in the dialog.
    ''' </summary>
    Private Sub btnViewInterpreter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewInterpreter.Click
        
        With OpenFileDialog1
            .Filter = "Ausführebare Dateien (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Bitte wählen Sie den Interpreter aus"
        End With

        ' The chosen file's full path is copied only when the dialog returns OK; otherwise the
        ' current interpreter text stays.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            txtViewInterpreter.Text = OpenFileDialog1.FileName.ToString

        End If

    End Sub

End Class
